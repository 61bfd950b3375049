' Mutable fields for a query outcome; a new instance starts unsuccessful, with an empty DataSet,
' an empty validation collection and RowsAffected -1.
Namespace Server.DataAccess.SQLObjects
    Friend Class PreliminaryQueryResult
        Friend Success As Boolean
        Friend DataSet As DataSet
        Friend UserFriendErrorMessage As String
        Friend ValidationMessages As Specialized.NameValueCollection
        Friend RowsAffected As Integer

        Public Sub New()
            Success = False
            DataSet = New DataSet()
            ValidationMessages = New Specialized.NameValueCollection()
            RowsAffected = -1
        End Sub
    End Class
End Namespace
