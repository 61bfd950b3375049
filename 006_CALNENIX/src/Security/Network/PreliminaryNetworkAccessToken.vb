Imports System.Text

Namespace Security.Network
<Serializable()> _
Public Class PreliminaryNetworkAccessToken
   Implements INetworkAccessToken
   Implements IMilerelUserToken

#Region "Fields"

   Private val_SeatInformation As SeatInformation
   Private val_AuthenticationSalt() As Byte
   Private val_SaltID As Integer
   Private val_ServerSideSign() As Byte

#End Region

#Region "Constructors"

   Public Sub New(ByVal seatInformation As SeatInformation, ByVal authenticationSalt() As Byte, ByVal serverSideSign() As Byte)

      val_SeatInformation = seatInformation
      val_AuthenticationSalt = authenticationSalt
      val_ServerSideSign = serverSideSign

   End Sub

#End Region

#Region "Properties"

   ''' <summary>
   ''' Gets or sets the Seat Information. 
   ''' </summary>
   Public Property SeatInformation() As SeatInformation Implements IMilerelUserToken.SeatInformation

      Get
         Return val_SeatInformation
      End Get

      Set(ByVal value As SeatInformation)
         val_SeatInformation = value
      End Set

   End Property

   ''' <summary>
   ''' Gets or sets the raw authentication salt.
   ''' </summary>
   ''' <value>The raw authentication salt.</value>
   Public Property AuthenticationSalt() As Byte()

      Get
         Return val_AuthenticationSalt
      End Get

      Set(ByVal value As Byte())
         val_AuthenticationSalt = value
      End Set

   End Property

   ''' <summary>
   ''' Gets or sets the ID of the authentication salt.
   ''' </summary>
   ''' <value>The ID of the authentication salt.</value>
   Public Property SaltID() As Integer Implements IMilerelUserToken.SaltID

      Get
         Return val_SaltID
      End Get

      Set(ByVal value As Integer)
         val_SaltID = value
      End Set

   End Property

   ''' <summary>
   ''' Gets or sets the server side sign.
   ''' </summary>
   ''' <value>Server side sign.</value>
   Public Property ServerSideSign() As Byte() Implements INetworkAccessToken.ServerSideSign

      Get
         Return val_ServerSideSign
      End Get

      Set(ByVal value As Byte())
         val_ServerSideSign = value
      End Set
   End Property

#End Region


   Private Const __separator As String = "_*-/-#-\-*_"
   Public Function AssembleParameterLine() As String Implements INetworkAccessToken.AssembleParameterLine

      Dim sb As New StringBuilder

      If SeatInformation IsNot Nothing Then
         sb.Append(SeatInformation.AssembleParameterLine)
      End If
      sb.Append(__separator)
      If AuthenticationSalt IsNot Nothing Then sb.Append(System.Convert.ToBase64String(AuthenticationSalt))
      sb.Append(__separator)
      sb.Append(SaltID.ToString)

      Return sb.ToString

   End Function

End Class
End Namespace
