' Keeps a process-wide list of broadcast messages that senders add to and receivers poll by the
' last ID they have seen, and all access to the list goes through _MessageLock.
' PersistentBroadcastingSyncFrequencyMinutes selects one of two modes. When it is 0, AddMessage
' stamps each message with the time and a counter ID and appends it to the list. When it is
' positive, AddMessage inserts a row into BROADCAST_MESSAGE and pulls newer rows, and the first
' GetMessage starts a timer that reloads the whole table at that frequency. In either mode the
' first ID handed out starts a timer that removes entries 30 minutes old or older every 10
' minutes.
Imports CALNENIX.Security, CALNENIX.Security.SeatManagement, CALNENIX.Security.UserManagement, CALNENIX.Security.Network
Imports CALNENIX.Server.DataAccess, CALNENIX.Server.DataAccess.SQLObjects
Imports CALNENIX.Server.BusinessMessages.BroadcastingServices

Namespace BroadcastingServices

	'*****************************************************
	''' -----------------------------------------------------------------------------
	''' Class	: BroadcastingServices.BroadcastMessageQueue
	''' 
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Implements server-side message queue
	''' </summary>
	''' -----------------------------------------------------------------------------
	Public Class BroadcastMessageQueue
		Inherits System.Collections.CollectionBase

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Add a message to the queue
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Shared Function AddMessage(ByVal Message As BroadcastMessage, Optional ByVal NetworkAccessToken As INetworkAccessToken = Nothing) As Boolean
			' The lock covers the ID counter as well as the list, so two senders never get the
			' same ID and, in memory mode, IDs enter the list in increasing order, which
			' GetMessage relies on when it compares them with the caller's last seen ID.
			SyncLock _MessageLock
				Message.TimeSent = Date.Now
				Message.MessageId = NewMessageId()

				' Only memory mode keeps the message here; in persistent mode the list is filled
				' from the table, and the entries there carry the database ID instead of the one
				' just assigned.
				If PersistentBroadcastingSyncFrequencyMinutes <= 0 Then
					Messages.Add(Message)
				End If
			End SyncLock

			' The database round trip runs outside this lock; the sync that follows takes the lock
			' only while it merges rows.
			If PersistentBroadcastingSyncFrequencyMinutes > 0 Then
				SaveAndSyncBroadcastMessage(Message, NetworkAccessToken)
			End If

			' The result does not depend on the insert outcome; exceptions from the database calls
			' propagate to the consumer.
			Return True

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Provide a list of message since the given ID
		''' </summary>
		''' <returns>CalnenixMessages</returns>
		''' -----------------------------------------------------------------------------
		Public Shared Function GetMessage(ByVal ReceiveRequest As BroadcastMessageReceiveRequest) As BroadcastMessages
			Dim ToReturn As New BroadcastMessages

			If PersistentBroadcastingSyncFrequencyMinutes > 0 Then
				' The first poll in persistent mode starts the sync timer and passes that caller's
				' token to every later tick; due time 0 runs a full sync at once, and the period
				' is minutes times 60000 ms, e.g. 10 minutes gives 600000.
				If Not _PersistentBroadcastingSyncStarted Then
					'Sync the messages and revive tracking
					_SyncTimer = New System.Threading.Timer(Sub(state) SyncBroadcastMessagesOnTimer(CType(state, INetworkAccessToken)), ReceiveRequest.NetworkAccessToken, 0, _PersistentBroadcastingSyncFrequencyMinutes * 60000)
					_PersistentBroadcastingSyncStarted = True
				End If
			End If

			SyncLock _MessageLock
				'Return whatever messages we got, leaving actual tracking to a separate system
				Dim msg As BroadcastMessage
				' Only entries newer than the caller's last ID are considered, e.g. held IDs 3, 4,
				' 5 and LastMessageId 4 leave only 5, which is then filtered by receiver.
				For Each msg In Messages
					If msg.MessageId > ReceiveRequest.LastMessageId Then
						If IsMyMessage(msg, ReceiveRequest.UserId) Then
							ToReturn.Add(msg.Clone())
						End If
					End If
				Next

			End SyncLock

			Return ToReturn

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Checking if the message is for this user
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared Function IsMyMessage(ByVal Message As BroadcastMessage, ByVal UserId As String) As Boolean
			' Public messages go to everyone; private ones go only to users listed in Receiver,
			' separated by semicolons and compared trimmed and case-insensitively, so Receiver
			' "u1; U2" matches UserId "u2 ".
			If Message.IsPrivate Then
				Dim Receivers() As String = Message.Receiver.Split(";"c)
				Dim ReceiverId As String
				For Each ReceiverId In Receivers
					If String.Compare(UserId.Trim(), ReceiverId.Trim(), True) = 0 Then
						Return True
					End If
				Next
				Return False
			Else
				Return True
			End If

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' If messages time sent if more then the threshold, remove them from the list
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared Sub TrackMessages(ByVal state As Object)
			Dim MessageCount As Integer = Messages.Count
			Dim i As Integer
			SyncLock _MessageLock
				' Example with entries 40, 5 and 35 minutes old: index 0 is removed, index 0 is
				' checked again and kept, then index 1 (35 minutes) is removed and the loop ends
				' with one entry.
				While i < MessageCount
					If Date.Now >= Messages(i).TimeSent.AddMinutes(30) Then
						Messages.RemoveAt(i)
						'Otherwise we should not increment the counter, because the collection item
						'at the current index has just changed!
						i -= 1
						MessageCount -= 1
					End If
					i += 1
				End While
			End SyncLock
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Save the message in the permanent storage
		''' Clients will be notified about it at the next sync
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared Sub SaveAndSyncBroadcastMessage(ByVal Message As BroadcastMessage, ByVal NetworkAccessToken As INetworkAccessToken)
			' IS_PRIVATE is stored as Y or N and a missing Receiver as DBNull; ADDOPER comes from
			' the seat login, so the token must be an IMilerelUserToken or the cast throws.
			Dim tableName As String = "BROADCAST_MESSAGE"
			Dim request As CALNENIX.SqlObjects.IInsertRequest = New CALNENIX.SqlObjects.InsertRequest(tableName)

			With request.Parameters
				.Add(tableName, "MESSAGE_SUBJECT", "pMESSAGE_SUBJECT", Message.Subject)
				.Add(tableName, "MESSAGE_TEXT", "MESSAGE_TEXT", Message.Message)
				.Add(tableName, "IS_PRIVATE", "IS_PRIVATE", IIf(Message.IsPrivate, "Y", "N"))
				.Add(tableName, "SENDER", "SENDER", Message.Sender)
				.Add(tableName, "RECEIVER", "RECEIVER", IIf(Message.Receiver Is Nothing, DBNull.Value, Message.Receiver))
				.Add(tableName, "TIME_SENT", "TIME_SENT", Message.TimeSent)
				.Add(tableName, "ADDOPER", "pADDOPER", CType(NetworkAccessToken, IMilerelUserToken).SeatInformation.Login)
			End With

			Dim result As CALNENIX.SqlObjects.IQueryResult = Nothing
			' The insert runs in its own execution context with unspecified isolation, which is
			' disposed before the result is read.
			Using edc As ISqlContext = QueryDataAccessServices.ExecutionContextBuilder.BuildExecutionContext(NetworkAccessToken, Nothing, IsolationLevel.Unspecified)
				result = edc.Execute(New CALNENIX.SqlObjects.QueryRequest(request, Nothing), True)
			End Using

			' After a successful insert an incremental sync loads every row with a higher ID than
			' those held, including this one with its database ID, and receivers see the message
			' only from then on.
			If result.Success Then
				SyncBroadcastMessages(NetworkAccessToken, False)
			End If

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Sync the messages from the permanent storage
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared Sub SyncBroadcastMessages(ByVal NetworkAccessToken As INetworkAccessToken, Optional ByVal FullSync As Boolean = True)
			Dim tableName As String = "BROADCAST_MESSAGE"

			' Incremental sync starts above the highest ID held, e.g. held IDs 7 and 9 fetch rows
			' above 9; with an empty list it stays 0 and every row above 0 is fetched.
			Dim messageId As Long = 0
			If Not FullSync Then
				If Messages.Count > 0 Then
					messageId = (From msg As BroadcastMessage In Messages Select MsgId = msg.MessageId).Max
				End If
			End If

			Dim request As CALNENIX.SqlObjects.ISelectRequest = New CALNENIX.SqlObjects.SelectRequest(tableName)
			With request
				.Tables.Add(tableName)
				.Tables(tableName).ResultColumns.Add("BROADCAST_MESSAGE_ID")
				.Tables(tableName).ResultColumns.Add("MESSAGE_SUBJECT")
				.Tables(tableName).ResultColumns.Add("MESSAGE_TEXT")
				.Tables(tableName).ResultColumns.Add("IS_PRIVATE")
				.Tables(tableName).ResultColumns.Add("SENDER")
				.Tables(tableName).ResultColumns.Add("RECEIVER")
				.Tables(tableName).ResultColumns.Add("TIME_SENT")
				' Only the incremental sync filters by ID; a full sync reads the whole table.
				If Not FullSync Then
					.Parameters.Add(tableName, "BROADCAST_MESSAGE_ID", "BROADCAST_MESSAGE_ID", messageId, ParameterDirection.Input, CALNENIX.SqlObjects.QueryOperatorType.GreaterThan)
				End If
			End With

			Dim result As CALNENIX.SqlObjects.IQueryResult = Nothing
			Using edc As ISqlContext = QueryDataAccessServices.ExecutionContextBuilder.BuildExecutionContext(NetworkAccessToken, Nothing, IsolationLevel.Unspecified)
				result = edc.Execute(New CALNENIX.SqlObjects.QueryRequest(request, Nothing), True)
			End Using

			' The query runs before the lock, and the clear and merge happen under it, so a poll
			' never sees a cleared list that has not been refilled yet.
			SyncLock _MessageLock
				If FullSync Then
					' A full sync rebuilds the list from the whole table, so rows that the expiry
					' timer had removed come back.
					Messages.Clear()
				End If
				If result.DataSet.Tables("BROADCAST_MESSAGE").Rows.Count > 0 Then
					For Each row As DataRow In result.DataSet.Tables("BROADCAST_MESSAGE").Rows
						Dim msg As New BroadcastMessage()
						' Y maps to private, a DBNull receiver to Nothing, and a missing TIME_SENT
						' to now, which makes such a row count as newly sent for the 30-minute
						' expiry.
						msg.MessageId = CInt(row("BROADCAST_MESSAGE_ID"))
						msg.Subject = CStr(row("MESSAGE_SUBJECT"))
						msg.Message = CStr(row("MESSAGE_TEXT"))
						msg.IsPrivate = CBool(IIf(row("IS_PRIVATE") = "Y", True, False))
						msg.Sender = CStr(row("SENDER"))
						msg.Receiver = CStr(IIf(row("RECEIVER") Is DBNull.Value, Nothing, row("RECEIVER")))
						msg.TimeSent = CDate(IIf(row("TIME_SENT") Is DBNull.Value, Date.Now, row("TIME_SENT")))

						Messages.Add(msg)
					Next
				End If
			End SyncLock

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Full sync on the timer: an error there must not end the process, the next tick retries
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared Sub SyncBroadcastMessagesOnTimer(ByVal NetworkAccessToken As INetworkAccessToken)
			Try
				SyncBroadcastMessages(NetworkAccessToken)
			Catch ex As Exception
				CALNENIX.Diagnostics.DiagnosticsServices.DiagnosticsLogging.Error(CALNENIX.Diagnostics.DiagnosticsEventCategory.Database, ex, "The broadcast messages could not be read from the database.")
			End Try
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Timer of the periodic sync with the permanent storage (the expiry timer is kept apart)
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared _SyncTimer As System.Threading.Timer

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Start tracking the messages to expire them if server doesn't pick them for a long time
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared WithEvents _MessageTracker As System.Threading.Timer

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Number of minutes to sync broadcast messages from permanent storage
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared ReadOnly Property PersistentBroadcastingSyncFrequencyMinutes() As Integer
			Get
				' The frequency is read from configuration and cached once it is positive, and
				' only if PersistentBroadcasting.Enabled is "true" in any letter case; "15" gives
				' 15, while "0" or "abc" give 10. When the setting is off, the field stays 0 and
				' the configuration is read again on every access.
				If _PersistentBroadcastingSyncFrequencyMinutes <= 0 Then
					If String.Equals(ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("PersistentBroadcasting.Enabled"), "true", StringComparison.OrdinalIgnoreCase) Then
						Try
							_PersistentBroadcastingSyncFrequencyMinutes = CInt(ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("PersistentBroadcasting.SyncFrequencyMinutes"))
							If _PersistentBroadcastingSyncFrequencyMinutes <= 0 Then
								_PersistentBroadcastingSyncFrequencyMinutes = 10
							End If
						Catch ex As Exception
							_PersistentBroadcastingSyncFrequencyMinutes = 10
						End Try
					End If
				End If

				Return _PersistentBroadcastingSyncFrequencyMinutes

			End Get
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Messages queue
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared ReadOnly Property Messages() As BroadcastMessages
			Get
				' The list is created on first access and shared by every caller in the process.
				If _Messages Is Nothing Then
					_Messages = New BroadcastMessages()
				End If

				Return _Messages
			End Get
		End Property
		Private Shared _Messages As BroadcastMessages

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Retrieve next ID, starting the expiry tracking with the first one
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared ReadOnly Property NewMessageId() As Long
			Get
				' IDs run 1, 2, 3 and so on; the first one starts the expiry timer with due time 0
				' and a period of 600000 ms, i.e. 10 minutes. AddMessage calls this under
				' _MessageLock, so the timer is created once.
				If _NewMessageId = 0 Then
					_MessageTracker = New System.Threading.Timer(AddressOf TrackMessages, Nothing, 0, 600000)
				End If
				_NewMessageId += 1

				Return _NewMessageId
			End Get
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Identifier for the messages
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared _NewMessageId As Long = 0

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Access lock for queuing
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared _MessageLock As New Object()

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Number of minutes to sync broadcast messages from permanent storage
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private Shared _PersistentBroadcastingSyncFrequencyMinutes As Integer
		''' <summary>
		''' Set once the first persistent-mode poll has started _SyncTimer, so later polls do not
		''' start it again.
		''' </summary>
		Private Shared _PersistentBroadcastingSyncStarted As Boolean

	End Class


End Namespace
