' Base for the request column collections, adding a helper that brackets names.
Namespace SqlObjects
    <Serializable()>
    Public MustInherit Class BaseCollection
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Adds only the missing bracket on each side: Orders becomes [Orders], and [Orders becomes
        ''' [Orders]. A blank or whitespace-only name gives an empty string.
        ''' </summary>
        Protected Function QualifiedObjectName(ByVal ObjectName As String) As String
            Dim Result As String = ObjectName
            If ObjectName.Trim.Length = 0 Then
                Return ""
            Else
                If Not ObjectName.StartsWith("[") Then
                    Result = "[" & Result
                End If
                If Not ObjectName.Trim.EndsWith("]") Then
                    Result = Result & "]"
                End If
                Return Result
            End If
        End Function

    End Class
End Namespace
