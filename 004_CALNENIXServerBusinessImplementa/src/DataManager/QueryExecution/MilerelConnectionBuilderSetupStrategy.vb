Imports CALNENIX.Server.DataAccess

Namespace DataManager.QueryExecution

    ''' <summary>
    ''' Provides tools for execution context initialization
    ''' </summary>
    ''' <remarks></remarks>
    Public Class MilerelConnectionBuilderSetupStrategy
        Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

        ''' <summary>
        ''' Initializes a set of environment specific helpers for the business implementation logic
        ''' </summary>
        ''' <remarks>
        ''' Data access logic components setup
        ''' </remarks>
        Public Sub SetUp() Implements ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp

            Server.DataAccess.SQLObjects.QueryDataAccessServices.InitializeQueryDataAccessServices(
                New Server.DataAccess.SQLObjects.ExecutionContextBuilder,
                New Server.DataAccess.SQLObjects.SimpleQueryResultFactory)

            Server.DataAccess.SQLConnectionManagerServices.InitializeServices(New Server.BusinessImplementation.DataAccess.SQLConnectionManager)

        End Sub

    End Class

End Namespace
