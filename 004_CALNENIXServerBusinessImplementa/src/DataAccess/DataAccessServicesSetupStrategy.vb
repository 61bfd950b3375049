' Registers six data access consumers with the shared dictionary-based dispatcher, each keyed by
' the full type name of the request message it serves, in the same way as the broadcasting setup.
' Each consumer is created when SetUp runs and is passed to Associate as a single instance, which
' then handles requests of that type. Adding a request type means adding a matching pair of lines
' here.
Imports CALNENIX.Server.BusinessMessages

Namespace DataAccess

	'**********************************************************************
	''' -----------------------------------------------------------------------------
	''' Class	: DataAccess.DataAccessServicesSetupStrategy
	''' 
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' The DataAccess queue setup
	''' </summary>
	''' -----------------------------------------------------------------------------
	Public Class DataAccessServicesSetupStrategy
		Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Starts the setup procedure and registers all the services consumers
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub SetUp() Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
			' The key is GetType(...).FullName, so a request is routed here only when its runtime
			' type name matches exactly; a subclass would need its own registration.
			Dim GetNextNumberRequestConsumer As New GetNextNumberRequestConsumer()
			CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(GetNextNumberRequestConsumer, GetType(BusinessMessages.DataAccess.GetNextNumberRequest).FullName)

			Dim OldGetDataRequestConsumer As New OldGetDataRequestConsumer()
			' The old get and save request types keep their own consumers, registered next to the
			' query-based ones below.
			CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(OldGetDataRequestConsumer, GetType(BusinessMessages.DataAccess.OldGetDataRequest).FullName)

			Dim OldSaveDataRequestConsumer As New OldSaveDataRequestConsumer()
			CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(OldSaveDataRequestConsumer, GetType(BusinessMessages.DataAccess.OldSaveDataRequest).FullName)

			Dim QueryBatchExecutionRequestConsumer As New QueryBatchExecutionRequestConsumer()
			' Batch execution and single query execution are separate request types, each with its
			' own consumer and key.
			CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(QueryBatchExecutionRequestConsumer, GetType(BusinessMessages.DataAccess.QueryBatchExecutionRequest).FullName)

			Dim QueryRequestExecutionRequestConsumer As New QueryRequestExecutionRequestConsumer()
			CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(QueryRequestExecutionRequestConsumer, GetType(BusinessMessages.DataAccess.QueryRequestExecutionRequest).FullName)

			Dim GetLDAPDataRequestConsumer As New GetLDAPDataConsumer()
			' The local variable name and the consumer class name differ here; only the request
			' type's full name matters for routing.
			CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(GetLDAPDataRequestConsumer, GetType(BusinessMessages.DataAccess.GetLDAPDataRequest).FullName)

		End Sub
	End Class


End Namespace
