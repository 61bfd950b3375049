' Holds the process-wide execution context builder, the query result factory and the default
' environment settings shared between data access classes. Until InitializeQueryDataAccessServices
' or a property setter runs, both services read as Nothing.
Imports CALNENIX.SqlObjects

Namespace Server.DataAccess.SQLObjects

    ''' <summary>
    ''' Provides a means for coordination of CALNENIX.Server.DataAccess.SQLObjects and CALNENIX.Server.DataAccess classes 
    ''' that must depend upon one another.
    ''' </summary>
    Public Class QueryDataAccessServices

#Region " Fields "

        Private Shared _val_ExecutionContextBuilder As IExecutionContextBuilder
        Private Shared _val_QueryResultFactory As IQueryResultFactory

        ''' <summary>
        ''' Guards both service fields; each property get and set takes it.
        ''' </summary>
        Private Shared _classLock As New Object()
        ''' <summary>
        ''' Created once with the type and handed out as the same instance to every caller, so
        ''' changes made through it are seen everywhere; it is guarded by its own SyncRoot, not
        ''' _classLock.
        ''' </summary>
        Private Shared _val_DefaultEnvironmentSettings As New Options.EnvironmentSettings

#End Region

        Public Shared Sub InitializeQueryDataAccessServices( _
          ByVal executionContextBuilder As IExecutionContextBuilder, _
          ByVal queryResultFactory As IQueryResultFactory)

            ' Assigns through the properties, so each assignment takes _classLock separately.
            QueryDataAccessServices.ExecutionContextBuilder = executionContextBuilder
            QueryDataAccessServices.QueryResultFactory = queryResultFactory

        End Sub

#Region " Constructors "

        ''' <summary>
        ''' Private, so the class is used only through its shared members.
        ''' </summary>
        Private Sub New()
        End Sub

#End Region

#Region " Properties "

        Public Shared ReadOnly Property DefaultEnvironmentSettings() As Options.EnvironmentSettings
            Get
                Return _val_DefaultEnvironmentSettings
            End Get
        End Property

        Public Shared Property ExecutionContextBuilder() As IExecutionContextBuilder
            Get
                SyncLock _classLock
                    Return _val_ExecutionContextBuilder
                End SyncLock
            End Get
            Set(ByVal value As IExecutionContextBuilder)
                SyncLock _classLock
                    _val_ExecutionContextBuilder = value
                End SyncLock
            End Set
        End Property

        Public Shared Property QueryResultFactory() As IQueryResultFactory
            Get
                SyncLock _classLock
                    Return _val_QueryResultFactory
                End SyncLock
            End Get
            Set(ByVal value As IQueryResultFactory)
                SyncLock _classLock
                    _val_QueryResultFactory = value
                End SyncLock
            End Set
        End Property

#End Region

    End Class

End Namespace
