' Starts an SMTP server process on a free loopback port once per fixture, points the server's SMTP
' settings at it through TestEnvironment.Settings, and checks the message files its Mailbox
' handler writes to disk. StartSink must run before the tests because they read _port and
' _mailbox. StopSink ends the process and drops the address setting. Each test sends a
' SendEmailRequest through TestEnvironment.Send and checks either the response, the thrown
' exception or the stored mail.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports CALNENIX.Server.BusinessMessages.EmailAndFax

''' <summary>
''' E-mail through the server to an SMTP sink: Debian's python3-aiosmtpd with its Mailbox handler, started here on a free
''' port so that the test can read what arrived.
''' </summary>
<TestFixture()> Public Class EmailTests

  Private _sink As Process
  Private _mailbox As String
  Private _port As Integer

  <TestFixtureSetUp()> Public Sub StartSink()
    ' Port 0 makes the system choose a free port; stopping the listener releases that port so the
    ' sink process can bind it.
    Dim listener As New TcpListener(IPAddress.Loopback, 0)
    listener.Start()
    _port = CType(listener.LocalEndpoint, IPEndPoint).Port
    listener.Stop()
    _mailbox = Path.Combine(TestEnvironment.WorkFolder, "mailbox")
    _sink = Process.Start(New ProcessStartInfo("/usr/bin/python3",
      "-m aiosmtpd -n -l 127.0.0.1:" & _port & " -c aiosmtpd.handlers.Mailbox " & _mailbox) With {.UseShellExecute = False})
    ' Polls up to 100 times, 100 ms apart, which is about 10 seconds, until a TCP connect
    ' succeeds; if the sink never listens, the loop simply ends and the tests fail later.
    For i = 1 To 100
      Try
        Using client As New TcpClient("127.0.0.1", _port)
        End Using
        Exit For
      Catch ex As SocketException
        Threading.Thread.Sleep(100)
      End Try
    Next
  End Sub

  <TestFixtureTearDown()> Public Sub StopSink()
    If Not _sink.HasExited Then _sink.Kill()
    ' Removing the address means fixtures that share TestEnvironment.Settings no longer point at a
    ' sink that has been stopped; the port setting stays.
    TestEnvironment.Settings.Values.Remove("Smtp.SmtpServerAddress")
  End Sub

  Private Shared Function NewRequest() As SendEmailRequest
    Dim request As New SendEmailRequest() With {.Subject = "Renewal notice", .Body = "<p>Your membership is due.</p>", .IsBodyHtml = True}
    request.From.Address = "office@example.org"
    request.To.Add(New EmailAddress() With {.Address = "alice@example.org", .DisplayName = "Alice"})
    request.Cc.Add(New EmailAddress() With {.Address = "bob@example.org"})
    request.Attachments.Add(New EmailAttachment() With {.FileName = "invoice.txt", .Content = Global.System.Text.Encoding.ASCII.GetBytes("amount due: 42")})
    Return request
  End Function

  <Test()> Public Sub MailWithAttachmentArrivesAtTheSmtpServer()
    TestEnvironment.Settings.Values("Smtp.SmtpServerAddress") = "127.0.0.1"
    TestEnvironment.Settings.Values("Smtp.SmtpServerPort") = _port.ToString()

    Dim response = CType(TestEnvironment.Send(NewRequest()), SendEmailResponse)

    Assert.IsTrue(response.Success, response.Message)
    ' The Mailbox handler stores each received message as one file in the Maildir "new" subfolder,
    ' so exactly one file there means exactly one delivered message.
    Dim files = Directory.GetFiles(Path.Combine(_mailbox, "new"))
    Assert.AreEqual(1, files.Length)
    Dim mail = File.ReadAllText(files(0))
    StringAssert.Contains("Subject: Renewal notice", mail)
    StringAssert.Contains("alice@example.org", mail)
    StringAssert.Contains("Cc: bob@example.org", mail)
    StringAssert.Contains("invoice.txt", mail)
    ' The test expects the attachment in its base64 form inside the message, not as the plain text
    ' bytes.
    StringAssert.Contains(Convert.ToBase64String(Global.System.Text.Encoding.ASCII.GetBytes("amount due: 42")), mail)
  End Sub

  <Test()> Public Sub WithoutSmtpServerTheConfigurationExceptionComesBack()
    TestEnvironment.Settings.Values.Remove("Smtp.SmtpServerAddress")
    ' With no SMTP address configured, the configuration exception reaches the caller as a thrown
    ' exception rather than as a response with Success False.
    Assert.Throws(Of EmailAndFax.MissingSMTPServerConfigurationException)(Sub() TestEnvironment.Send(NewRequest()))
  End Sub

  <Test()> Public Sub RequestWithoutRecipientIsRefused()
    TestEnvironment.Settings.Values("Smtp.SmtpServerAddress") = "127.0.0.1"
    Dim request As New SendEmailRequest() With {.Subject = "nobody"}
    request.From.Address = "office@example.org"
    Dim response = CType(TestEnvironment.Send(request), SendEmailResponse)
    ' A request with a sender but no To address is expected to come back as a response with
    ' Success False, not as an exception.
    Assert.IsFalse(response.Success)
  End Sub
End Class
