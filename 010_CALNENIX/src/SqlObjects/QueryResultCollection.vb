' A typed CollectionBase list of query results, with the same forwarding members as the request
' collection but without its batch settings.
Namespace SqlObjects

    <Serializable()>
    Public Class QueryResultCollection
        Inherits CollectionBase

        ''' <summary>
        ''' Default property, so results(i) works; an index outside 0 to Count-1 raises
        ''' IndexOutOfRangeException rather than the inner list's ArgumentOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property Item(Index As Integer) As IQueryResult
            Get
                If Index >= 0 AndAlso Index <= List.Count - 1 Then
                    Return CType(List.Item(Index), IQueryResult)
                Else
                    Throw New IndexOutOfRangeException("Index Value must be between 0 and " & (List.Count - 1).ToString)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Returns the position at which the result was appended.
        ''' </summary>
        Public Function Add(value As IQueryResult) As Integer
            Return List.Add(value)
        End Function

        Public Function Contains(value As IQueryResult) As Boolean
            Return List.Contains(value)
        End Function

        Public Function IndexOf(value As IQueryResult) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(index As Integer, value As IQueryResult)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(value As IQueryResult)
            List.Remove(value)
        End Sub

    End Class

End Namespace
