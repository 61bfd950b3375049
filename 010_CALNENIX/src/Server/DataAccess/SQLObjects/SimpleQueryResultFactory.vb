' Packs a raw DataSet into a result set through the globally registered factory, following the
' request's metadata options. It then wraps that result set, together with the other outcome
' values, in a SimpleQueryResult.
Imports System.Data
Imports CALNENIX.SqlObjects

Namespace Server.DataAccess.SQLObjects
    Public Class SimpleQueryResultFactory
        Implements IQueryResultFactory


        Public Function CreateQueryResult(ByVal queryRequest As IQueryRequest, ByVal success As Boolean, ByVal dataSet As System.Data.DataSet, ByVal userFriendErrorMessage As String, ByVal validationMessages As System.Collections.Specialized.NameValueCollection, ByVal rowsAffected As Integer) As IQueryResult Implements IQueryResultFactory.CreateQueryResult

            ' GlobalResultSetFactoryContainer.ResultSetFactory must be assigned and queryRequest
            ' must not be Nothing before this runs.
            Dim resultSet As CALNENIX.Interfaces.IResultSet = CALNENIX.Interfaces.GlobalResultSetFactoryContainer.ResultSetFactory.ConstructResultSet(dataSet, queryRequest.DiscardMetadata, queryRequest.MetadataTableName)

            Return New SimpleQueryResult(resultSet, success, userFriendErrorMessage, validationMessages, rowsAffected)

        End Function

    End Class
End Namespace
