' Request/response pairs for the server's data access, each carrying an access token through
' MessageWithAccessToken. They cover the next number of a table column, the old request-set get
' and save, single and batched SqlObjects queries, and an LDAP lookup. Each XRequest is answered
' by the XResponse of the same name. The old get and save answer with an IResultSet, whose Unpack
' gives back the DataSet on the receiving side.
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Security.LDAPIntegration

Namespace Server.BusinessMessages.DataAccess

    <Serializable()> Public Class GetNextNumberRequest
        Inherits MessageWithAccessToken

        ''' <summary>
        ''' The table and column whose next number is asked for. The response returns it as a Long.
        ''' </summary>
        Public Property TableName As String
        Public Property ColumnName As String
    End Class

    <Serializable()> Public Class GetNextNumberResponse
        Inherits MessageWithAccessToken

        Public Property NextNumber As Long
    End Class

    <Serializable()> Public Class OldGetDataRequest
        Inherits MessageWithAccessToken

        ''' <summary>
        ''' Each item is an IRequest holding literal SQL, together with its name, its UDF flag and
        ''' its metadata options.
        ''' </summary>
        Public Property Request As CALNENIX.Interfaces.IRequestSet
    End Class

    <Serializable()> Public Class OldGetDataResponse
        Inherits MessageWithAccessToken

        ''' <summary>
        ''' The DataSet comes back packed, and the receiver calls Unpack to get it.
        ''' </summary>
        Public Property Result As CALNENIX.Interfaces.IResultSet
    End Class

    <Serializable()> Public Class OldSaveDataRequest
        Inherits MessageWithAccessToken

        Public Property Request As CALNENIX.Interfaces.IRequestSet
    End Class

    <Serializable()> Public Class OldSaveDataResponse
        Inherits MessageWithAccessToken

        Public Property Result As CALNENIX.Interfaces.IResultSet
    End Class

    <Serializable()> Public Class QueryRequestExecutionRequest
        Inherits MessageWithAccessToken

        Public Property QueryRequest As CALNENIX.SqlObjects.IQueryRequest
    End Class

    <Serializable()> Public Class QueryRequestExecutionResponse
        Inherits MessageWithAccessToken

        Public Property QueryResult As CALNENIX.SqlObjects.IQueryResult
    End Class

    <Serializable()> Public Class QueryBatchExecutionRequest
        Inherits MessageWithAccessToken

        ''' <summary>
        ''' The requests travel as one message, and the results come back together in
        ''' QueryResultCollection.
        ''' </summary>
        Public Property QueryRequestCollection As CALNENIX.SqlObjects.QueryRequestCollection
    End Class

    <Serializable()> Public Class QueryBatchExecutionResponse
        Inherits MessageWithAccessToken

        Public Property QueryResultCollection As CALNENIX.SqlObjects.QueryResultCollection
    End Class

    ''' <summary>
    ''' Password is encrypted with CALNENIX.Common.Encryption (TripleDES).
    ''' </summary>
    <Serializable()> Public Class GetLDAPDataRequest
        Inherits MessageWithAccessToken

        ''' <summary>
        ''' When GetTargetOUs is set, the response's BaseDN is filled.
        ''' </summary>
        Public Property GetTargetOUs As Boolean
        Public Property Domain As String
        Public Property UserName As String
        Public Property Password As String
        Public Property Keyword As String
        Public Property TargetOU As String
    End Class

    <Serializable()> Public Class GetLDAPDataResponse
        Inherits MessageWithAccessToken

        ''' <summary>
        ''' Upper-cased domain name to its base DN, filled when GetTargetOUs is set.
        ''' </summary>
        Public Property BaseDN As Dictionary(Of String, String)
        ''' <summary>
        ''' The users found by the LDAP lookup. A failure is reported as text in ErrorMessage rather
        ''' than as an exception.
        ''' </summary>
        Public Property Users As List(Of LDAPUser)
        Public Property ErrorMessage As String
    End Class

End Namespace
