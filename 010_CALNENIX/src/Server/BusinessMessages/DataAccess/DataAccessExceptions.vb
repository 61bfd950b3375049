Imports System.Runtime.Serialization

Namespace DataAccess

    ''' <summary>
    ''' An UPDATE or DELETE checking CONCURRENCY_ID changed no row: someone else saved the record first.
    ''' </summary>
    <Serializable()> Public Class ConcurrencyException
        Inherits ApplicationException

        Public Sub New()
            MyBase.New("The record you are attempting to update has been changed by someone else since you first retrieved it from the database.  Please refresh the data and make your changes again.")
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' The SQL statement ran past its command timeout.
    ''' </summary>
    <Serializable()> Public Class SQLConnectionTimeoutException
        Inherits ApplicationException

        Public Sub New()
            MyBase.New("The database did not answer within the command timeout.")
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' A SELECT without WHERE would return more rows than Diagnostics.MaxSelectMissingWhereClause allows.
    ''' </summary>
    <Serializable()> Public Class SQLQueryWithoutWhereClauseException
        Inherits ApplicationException

        Public Sub New()
            MyBase.New("Query with no where clause encountered")
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

End Namespace
