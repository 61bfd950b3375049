' Answers a GetNextNumberRequest by calling the dbo.GetNextID stored procedure with the table
' name, column name and the caller's login, and returns the value the procedure places in its
' NewID parameter. The call runs through an execution context built from the message's network
' access token. A failed result is raised as an ApplicationException carrying the friendly error
' message rather than returned in the response.
Imports CALNENIX.Messaging
Imports CALNENIX.Server.BusinessMessages.DataAccess
Imports CALNENIX.Data
Imports CALNENIX.Server.BusinessMessages.Common
Imports CALNENIX.Shared.EnterpriseLibrary.Channels
Imports CALNENIX.SqlObjects
Imports CALNENIX.Server.Implementation
Imports CALNENIX.Server.DataAccess.SQLObjects

Namespace DataAccess

	''' <summary>
	''' Consumes and processes a GetNextNumberRequest Message.
	''' </summary>
	Public Class GetNextNumberRequestConsumer

		Implements ISynchronousMessageProcessor

#Region " Constants "

		''' <summary>
		''' The constant name of the stored procedure to obtain the next id.
		''' </summary>
		Private Const C_NEXT_ID_PROCEDURE_NAME As String = "GetNextID"

#End Region

		''' <summary>
		''' The message must be both a GetNextNumberRequest and a MessageWithAccessToken, since it
		''' is cast to each.
		''' </summary>
		Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync

			Dim strTable As String
			Dim strColumn As String


			Dim impMessage As GetNextNumberRequest = CType(message, GetNextNumberRequest)

			strTable = impMessage.TableName
			strColumn = impMessage.ColumnName

			Dim params As StoredProcedureParameterItem
			Dim spr As IStoredProcedureRequest

			spr = New StoredProcedureRequest(C_NEXT_ID_PROCEDURE_NAME, "dbo")
			'add params
			params = New StoredProcedureParameterItem _
				("pstrTable", strTable, ParameterDirection.Input)
			spr.InvocationParameters.Add(params)
			params = New StoredProcedureParameterItem _
				("pstrColumn", strColumn, ParameterDirection.Input)
			spr.InvocationParameters.Add(params)
			params = New StoredProcedureParameterItem _
				("pstrUser", ServerUtilityFunctions.FetchSeatInformationFromMessage(message).Login, ParameterDirection.Input)
			spr.InvocationParameters.Add(params)
			' NewID is InputOutput with a starting value of -1; the procedure's value is read back
			' from the ParameterReturnValues table below.
			params = New StoredProcedureParameterItem("NewID", -1, ParameterDirection.InputOutput)
			spr.InvocationParameters.Add(params)

			'set initial value for sdr and stpResult
			Dim stpResult As IQueryResult = Nothing
			Dim sdr As IQueryResult = Nothing


			'run the request
			Using execContext As Server.DataAccess.SQLObjects.ISqlContext = Server.DataAccess.SQLObjects.QueryDataAccessServices.ExecutionContextBuilder.BuildExecutionContext(CType(impMessage, Authentication.MessageWithAccessToken).NetworkAccessToken, Nothing, IsolationLevel.Unspecified)


				' The result is read after the Using block disposes the context, so the response
				' relies on the data already held in sdr's DataSet.
				sdr = execContext.Execute(New QueryRequest(spr, Nothing), True)

			End Using

			If Not sdr.Success Then
				Throw New ApplicationException(sdr.UserFriendErrorMessage)
			End If

			Dim response As New GetNextNumberResponse
			'obtain the next id from the parameters table data set
			response.NextNumber = CType((sdr.DataSet.Tables("ParameterReturnValues").Rows(0).Item("ParameterValue")), Long)

			Return response

		End Function

	End Class

End Namespace
