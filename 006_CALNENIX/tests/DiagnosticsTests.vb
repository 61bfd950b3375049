' Starts a local SMTP sink process that stores each mail in a Mailbox folder unique to this
' process. The test polls the sink's port, up to 100 attempts spaced 100 ms apart, until a
' connection succeeds. It then sends the diagnostics e-mail and checks the body, subject and
' recipient headers in the first stored message. The sink is killed in Finally even when an
' assertion fails.
Imports System.IO
Imports System.Net.Sockets
Imports CALNENIX.Diagnostics

''' <summary>
''' The diagnostics e-mail reaches an SMTP sink (Debian's python3-aiosmtpd with its Mailbox handler) on the port that the
''' test configuration's mailSettings name.
''' </summary>
<TestFixture()> Public Class DiagnosticsTests

  <Test()> Public Sub SendEmailReachesTheConfiguredServer()
    ' The process id in the folder name keeps concurrent test runs from sharing a mailbox.
    Dim mailbox = Path.Combine(Path.GetTempPath(), "calnenix-diagnostics-mail-" & Process.GetCurrentProcess().Id)
    Dim sink = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:18025 -c aiosmtpd.handlers.Mailbox " & mailbox) With {.UseShellExecute = False})
    Try
      For i = 1 To 100
        Try
          Using client As New TcpClient("127.0.0.1", 18025)
          End Using
          Exit For
        Catch ex As SocketException
          Threading.Thread.Sleep(100)
        End Try
      Next
      DiagnosticsLoggingServices.SendEmail("The nightly import stopped.", "Import stopped")
      ' Stored mails land in the mailbox's new subfolder; if nothing arrived, indexing the empty
      ' file list throws.
      Dim mail = File.ReadAllText(Directory.GetFiles(Path.Combine(mailbox, "new"))(0))
      StringAssert.Contains("The nightly import stopped.", mail)
      StringAssert.Contains(": Import stopped", mail)
      StringAssert.Contains("To: admin@example.org", mail)
      StringAssert.Contains("support@example.org", mail)
    Finally
      sink.Kill()
    End Try
  End Sub
End Class
