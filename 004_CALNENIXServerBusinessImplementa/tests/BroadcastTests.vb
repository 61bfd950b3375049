' Helpers wrap the send and receive requests: Broadcast marks a message private exactly when a
' receiver list is given, Receive asks for messages after a last message id, and Subjects joins
' subjects in returned order for comparison.
Imports CALNENIX.Server.BusinessMessages.BroadcastingServices

''' <summary>
''' Broadcasts: a message to all and one to listed users reach the right receivers. The queue is process-wide, so the
''' in-memory mode runs first (tests run in name order) and the database mode after it.
''' </summary>
<TestFixture()> Public Class BroadcastTests

  Private Shared Function Broadcast(ByVal subject As String, Optional ByVal receiver As String = Nothing) As Boolean
    Dim message As New BroadcastMessage() With {.Subject = subject, .Message = subject & " text", .Sender = "ALICE",
      .IsPrivate = receiver IsNot Nothing, .Receiver = receiver}
    Return CType(TestEnvironment.Send(New BroadcastMessageSendRequest() With {.Message = message}), BroadcastMessageSendResponse).Result
  End Function

  Private Shared Function Receive(ByVal userId As String, Optional ByVal lastMessageId As Long = 0) As BroadcastMessages
    Dim request As New BroadcastMessageReceiveRequest() With {.UserId = userId, .LastMessageId = lastMessageId}
    Return CType(TestEnvironment.Send(request), BroadcastMessageReceiveResponse).Messages
  End Function

  Private Shared Function Subjects(ByVal messages As BroadcastMessages) As String
    Return String.Join(",", messages.Select(Function(m) m.Subject))
  End Function

  <Test()> Public Sub Broadcast1_InMemoryEveryoneGetsPublicMessagesAndOnlyReceiversGetPrivateOnes()
    Assert.IsTrue(Broadcast("Meeting"))
    ' Receivers are listed separated by a semicolon; the test expects "BOB" to match bob, so user
    ' ids compare without regard to case.
    Assert.IsTrue(Broadcast("Salary", "bob; carol"))

    Assert.AreEqual("Meeting", Subjects(Receive("alice")))
    Dim bobs = Receive("BOB")
    Assert.AreEqual("Meeting,Salary", Subjects(bobs))
    ' Passing bob's first message id (Meeting) leaves carol only Salary, so messages up to and
    ' including that id are skipped.
    Assert.AreEqual("Salary", Subjects(Receive("carol", bobs(0).MessageId)))
  End Sub

  <Test()> Public Sub Broadcast2_InTheDatabaseMessagesAreStoredAndReadBack()
    ' Clearing earlier rows from this sender makes the count below exactly 2.
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "DELETE FROM BROADCAST_MESSAGE WHERE SENDER = @p0", "ALICE")
    ' The settings are changed in memory, so they affect the requests that follow.
    TestEnvironment.Settings.Values("PersistentBroadcasting.Enabled") = "true"
    TestEnvironment.Settings.Values("PersistentBroadcasting.SyncFrequencyMinutes") = "1"

    Assert.IsTrue(Broadcast("Stored meeting"))
    Assert.IsTrue(Broadcast("Stored salary", "bob"))
    Assert.AreEqual(2, CInt(TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT COUNT(*) FROM BROADCAST_MESSAGE WHERE SENDER = @p0", "ALICE")))

    ' the first receive starts the periodic reload from the table
    Dim bobs As String = Nothing
    ' The reload runs in the background, so this polls up to 50 times 100 ms, about five seconds.
    For i = 1 To 50
      bobs = Subjects(Receive("bob"))
      If bobs = "Stored meeting,Stored salary" Then Exit For
      Threading.Thread.Sleep(100)
    Next
    Assert.AreEqual("Stored meeting,Stored salary", bobs)
    ' Alice, not a receiver of the private message, sees only the public one.
    Assert.AreEqual("Stored meeting", Subjects(Receive("alice")))
  End Sub
End Class
