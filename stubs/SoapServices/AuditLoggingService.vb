Imports System.Xml.Linq

' Stand-in for the PADSS audit-logging SOAP web service (namespace http://tempuri.org/): Ping, and
' LogEnterpriseEvent, which keeps each event in memory and prints it on the console.
Public Class AuditLoggingService

    Public Shared ReadOnly Ns As XNamespace = "http://tempuri.org/"

    ''' <summary>
    ''' The logged events, each the request's elements by name (UserID, EventTypeCode, ...); lock the list to read it.
    ''' </summary>
    Public ReadOnly Events As New List(Of SoapArgs)

    Public Function Invoke(ByVal op As String, ByVal a As SoapArgs) As Object
        Select Case op
            Case "Ping"
                Return True
            Case "LogEnterpriseEvent"
                ' An event needs its type and the user it is about to be kept.
                If String.IsNullOrEmpty(a("EventTypeCode")) OrElse String.IsNullOrEmpty(a("UserID")) Then Return False
                SyncLock Events
                    Events.Add(a)
                End SyncLock
                Console.WriteLine("PADSS event: " & String.Join("; ", a.Select(Function(p) p.Key & "=" & p.Value)))
                Return True
        End Select
        Throw New NotSupportedException("The audit-logging stand-in does not answer " & op & ".")
    End Function

End Class
