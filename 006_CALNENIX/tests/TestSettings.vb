' Holds configuration in memory for tests: plain values come from the Values dictionary and
' sections from a loaded XML document. FreePort finds an unused loopback port for test channels.
Imports System.Xml
Imports System.Net
Imports System.Net.Sockets
Imports CALNENIX.ApplicationSettings

''' <summary>
''' Configuration settings held in memory, so that each test names its own setup strategies and ports.
''' </summary>
Public Class TestSettings
  Implements IConfigurationSettings

  Public ReadOnly Values As New Dictionary(Of String, String)
  Public ReadOnly Document As New XmlDocument()

  Public Sub New()
  End Sub

  Public Sub New(ByVal milerelSettingsXml As String)
    Document.LoadXml(milerelSettingsXml)
  End Sub

  Public Function GetValue(ByVal valueName As String) As String Implements IConfigurationSettings.GetValue
    Dim value As String = Nothing
    ' An unknown name leaves value as Nothing, so a missing setting reads as Nothing without an
    ' exception.
    Values.TryGetValue(valueName, value)
    Return value
  End Function

  Public Function GetSection(ByVal sectionName As String) As XmlElement Implements IConfigurationSettings.GetSection
    ' Returns the root's direct child with that element name, or Nothing when there is none.
    Return CType(Document.DocumentElement.SelectSingleNode("./" & sectionName), XmlElement)
  End Function

  Public Shared Function FreePort() As Integer
    ' Port 0 lets the operating system choose a free port, and the listener is stopped so the
    ' caller can bind that port.
    Dim listener As New TcpListener(IPAddress.Loopback, 0)
    listener.Start()
    Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
    listener.Stop()
    Return port
  End Function
End Class
