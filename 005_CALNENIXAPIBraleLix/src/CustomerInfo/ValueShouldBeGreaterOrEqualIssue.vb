' Issue built from two values passed as strings. Assert adds it to the supplied collection on
' true. On false it removes by the Guid-and-type key, which ignores both values, so a single entry
' of this type is addressed per object.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

<Serializable()>
Partial Public Class ValueShouldBeGreaterOrEqualIssue
    Inherits IssueBase


    Public Shared Overloads Function GetKey(ByVal BusinessObject As IBusinessObject) As String
        Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(ValueShouldBeGreaterOrEqualIssue).FullName)
    End Function

    Public Shared Overloads Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal BusinessObject As IBusinessObject, ByVal Value1 As String, ByVal Value2 As String)

        If Expression Then
            IssuesCollection.Add(New ValueShouldBeGreaterOrEqualIssue(BusinessObject, Value1, Value2))
        Else
            IssuesCollection.Remove(GetKey(BusinessObject))
        End If

    End Sub

End Class

End Namespace
