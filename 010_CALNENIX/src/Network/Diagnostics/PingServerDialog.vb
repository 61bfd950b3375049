' Pings one host in four rounds of three echo requests and appends one line per round to
' lbPingTimes. Load writes a header, then posts SendPings through BeginInvoke, so SendPings runs
' on the UI thread after Load has returned. SendPings calls PingServer for each request.
' PingServer turns a PingReply into a PingResults pair of milliseconds and status text, where -1
' means no reply. The _Cancel flag is set when the form closes; after that, later rounds are
' skipped and PingServer returns -1 without sending.
Imports System.Net.NetworkInformation
Imports System.Threading

Namespace Network.Diagnostics
Public Class PingServerDialog
    '; To understand the concept of delegates, see
    '; http://msdn.microsoft.com/library/en-us/vbcon/html/vbconDelegatesVBNET.asp
    Private Delegate Sub StartPinging()

#Region " Member Variables "
    Private _ServerName As String
    ''' <summary>
    ''' Set by FormClosing and checked before each round and before each ping.
    ''' </summary>
    Private _Cancel As Boolean
#End Region

    ''' <summary>
    ''' Protected, so callers must supply a host name through the other constructor.
    ''' </summary>
    Protected Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal ServerName As String)
        Me.New()
        _ServerName = ServerName
        Me.Text = String.Format("Pinging Server {0}", ServerName)
        _Cancel = False
    End Sub

    Private Sub PingServerDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _Cancel = True
    End Sub

#Region " Asyncronous GUI Updating "
    Private Sub DialogLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lbPingTimes.Items.Add(String.Format("Pinging {0}", _ServerName))
        lbPingTimes.Items.Add("")
        Me.Refresh()

        Dim iar As IAsyncResult = Me.BeginInvoke(New StartPinging(AddressOf SendPings))
    End Sub

    Private Sub SendPings()
        ' The slots feed the format below by index: 0 is the round number, 1 to 3 are the three
        ' times, 4 is the host and 5 is the status text of the round's last ping.
        Dim s(6) As String

        'Set the current cursor to the wait cursor, saving the original cursor
        Dim save_cursor As System.Windows.Forms.Cursor = Me.Cursor

        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            For i As Integer = 1 To 4
                If Not _Cancel Then
                    For j As Integer = 1 To 3
                        s(0) = i

                        Dim pr As PingResults = PingServer(_ServerName)

                        'Process result of PingServer
                        Select Case pr.RoundTripTime
                            ' A negative time means no reply, and the message carries the status
                            ' name, so a timed-out ping shows " *" with a suffix such as "-
                            ' TimedOut".
                            Case Is < 0
                                s(j) = " *"
                                s(5) = "- " + pr.Message
                            ' Zero means a reply faster than one millisecond.
                            Case 0
                                s(j) = "< 1"
                                s(5) = ""
                            Case Is > 0
                                s(j) = pr.RoundTripTime
                                s(5) = ""
                        End Select

                        s(4) = _ServerName
                        lbPingTimes.Refresh()
                    Next j

                    ' For round 2 with replies of 12 ms, under 1 ms and none, this yields "2.)
                    ' host - 12 ms.  < 1 ms.   * ms. - TimedOut".
                    lbPingTimes.Items.Add(String.Format("{0}.) {4} - {1} ms.  {2} ms.  {3} ms. {5}", s))

                    Me.Refresh()
                End If

                Thread.Sleep(1000)
            Next i
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Ping Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = save_cursor
        End Try
    End Sub
#End Region

    Private Function PingServer(ByVal ServerName As String) As PingResults
        If Not _Cancel Then
            Using pinger As New Ping
            ' Sends one echo request with a 1000 ms timeout; Send blocks until a reply arrives or
            ' the timeout passes.
            Dim pingStatus As PingReply = pinger.Send(_ServerName, 1000)
            If pingStatus IsNot Nothing Then
                Select Case pingStatus.Status
                    Case IPStatus.Success
                        Return New PingResults(pingStatus.RoundtripTime, "")
                    Case IPStatus.TimedOut, IPStatus.DestinationHostUnreachable
                        Return New PingResults(-1, pingStatus.Status.ToString())
                    Case Else
                        Return New PingResults(-1, pingStatus.Status.ToString())
                End Select
            Else
                Return New PingResults(-1, "")
            End If
            End Using
        Else
            ' Once closing has begun no request is sent, and the caller shows this result as " *".
            Return New PingResults(-1, "")
        End If
    End Function

    Private Sub DialogPreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Closing raises FormClosing, which sets _Cancel.
            Case Keys.Escape, Keys.Enter
                Me.Close()
        End Select
    End Sub
End Class

''' <summary>
''' Holds the result of one ping: the time in milliseconds, or -1 with a status message when there
''' was no reply.
''' </summary>
Public Class PingResults
    Private _Message As String
    Private _RoundTripTime As Integer

    Public Sub New(ByVal RoundTripTime As Integer, ByVal Message As String)
        _RoundTripTime = RoundTripTime
        _Message = Message
    End Sub

    Public ReadOnly Property Message As String
        Get
            Return _Message
        End Get
    End Property

    Public ReadOnly Property RoundTripTime As Integer
        Get
            Return _RoundTripTime
        End Get
    End Property
End Class
End Namespace
