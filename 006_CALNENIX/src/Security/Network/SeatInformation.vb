' Holds the identity strings that describe a client session, plus the local machine's IP address,
' which the constructor fills in through a DNS lookup. AssembleParameterLine joins seven of the
' string properties into one delimited line. ClientIPAddress and InstanceId are not part of that
' line and are carried only as properties.
Imports System.Text
Imports System.Net

Namespace Security.Network
''' <summary>
''' Marked serializable so the runtime's binary or SOAP formatters can copy instances, for example
''' as remoting arguments.
''' </summary>
<Serializable()> _
Public Class SeatInformation

#Region "Fields"

   Private val_AppTypeName As String
   Private val_AssociationName As String
   Private val_VersionName As String
   Private val_ClientGuid As String
   Private val_DatabaseName As String
   Private val_EnvironmentName As String
   Private val_Login As String
   Private val_IPAddress As String
   Private val_InstanceId As Long

#End Region

#Region "Constructors"

   Public Sub New()

      ' Because this runs during construction, every new instance starts with an address, and the
      ' setter can replace it later.
      val_IPAddress = GetComputerIPAddress()

   End Sub

#End Region

#Region "Properties"


   Public Property AppTypeName As String

      Get
         Return val_AppTypeName
      End Get
      Set(value As String)
         val_AppTypeName = value
      End Set
   End Property
   Public Property AssociationName() As String

      Get
         Return val_AssociationName
      End Get

      Set(ByVal value As String)
         val_AssociationName = value
      End Set

   End Property

   Public Property VersionName() As String

      Get
         Return val_VersionName
      End Get

      Set(ByVal value As String)
         val_VersionName = value
      End Set

   End Property

   Public Property ClientGuid() As String

      Get
         Return val_ClientGuid
      End Get

      Set(ByVal value As String)
         val_ClientGuid = value
      End Set

   End Property

   Public Property DatabaseName() As String

      Get
         Return val_DatabaseName
      End Get

      Set(ByVal value As String)
         val_DatabaseName = value
      End Set

   End Property

   Public Property EnvironmentName() As String

      Get
         Return val_EnvironmentName
      End Get

      Set(ByVal value As String)
         val_EnvironmentName = value
      End Set

   End Property

   Public Property Login() As String

      Get
         Return val_Login
      End Get

      Set(ByVal value As String)
         val_Login = value
      End Set

   End Property

   Public Property ClientIPAddress As String

      Get
         Return val_IPAddress
      End Get
      Set(value As String)
         val_IPAddress = value
      End Set
   End Property

   Public Property InstanceId As Long

      Get
         Return val_InstanceId
      End Get
      Set(value As Long)
         val_InstanceId = value
      End Set
   End Property

#End Region

   ''' <summary>
   ''' This token sits between fields, so any field value that contains the same text would move the
   ''' field boundaries for code that splits the line.
   ''' </summary>
   Private Const __separator As String = "_--#--_"
   ''' <summary>
   ''' The output order is AppTypeName, AssociationName, ClientGuid, VersionName, DatabaseName,
   ''' EnvironmentName, Login. A Nothing field writes no text but keeps its separator, so field
   ''' positions stay fixed. For example, with only Login set to "bob", the result is six separators
   ''' followed by "bob".
   ''' </summary>
   Public Function AssembleParameterLine() As String

      Dim sb As New StringBuilder

      If AppTypeName IsNot Nothing Then sb.Append(AppTypeName)
      sb.Append(__separator)
      If AssociationName IsNot Nothing Then sb.Append(AssociationName)
      sb.Append(__separator)
      If ClientGuid IsNot Nothing Then sb.Append(ClientGuid)
      sb.Append(__separator)
      If VersionName IsNot Nothing Then sb.Append(VersionName)
      sb.Append(__separator)
      If DatabaseName IsNot Nothing Then sb.Append(DatabaseName)
      sb.Append(__separator)
      If EnvironmentName IsNot Nothing Then sb.Append(EnvironmentName)
      sb.Append(__separator)
      If Login IsNot Nothing Then sb.Append(Login)

      Return sb.ToString

   End Function


   ''' <summary>
   ''' Walks the host's address list in order and returns the first entry without a colon, which is
   ''' the first IPv4 address. If every entry contains a colon, the index runs past the end and the
   ''' exception is swallowed, so the last IPv6 address tried is returned. If the lookup itself
   ''' fails, the result is an empty string.
   ''' </summary>
   Private Function GetComputerIPAddress() As String
      Dim i As Integer

      Dim ipAddress As String = String.Empty

      Try
         i = 0
         Do
            ipAddress = System.Net.Dns.GetHostAddresses(My.Computer.Name)(i).ToString
            If ipAddress.IndexOf(":") < 0 Then Exit Do
            i = i + 1
         Loop

      Catch ex As Exception

      End Try

      Return ipAddress
   End Function

End Class
End Namespace
