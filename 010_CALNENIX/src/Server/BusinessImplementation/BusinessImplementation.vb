' Defines two serializable message types for fetching encryption settings. A request carries a
' seat's SeatInformation, and a response carries salt, initial vector and passphrase strings. Both
' implement IMessage and IMessageWithoutSign.
Namespace Server.BusinessImplementation
''' <summary>
''' The key request used to retrieve a set of encryption keys for the seat.
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class EncryptionKeysRequest
    Implements CALNENIX.Messaging.IMessage
    Implements CALNENIX.Messaging.Authentication.IMessageWithoutSign

    Private val_SeatInformation As CALNENIX.Security.Network.SeatInformation
    Public Property SeatInformation() As CALNENIX.Security.Network.SeatInformation
        Get
            Return val_SeatInformation
        End Get
        Set(ByVal value As CALNENIX.Security.Network.SeatInformation)
            val_SeatInformation = value
        End Set
    End Property
End Class

''' <summary>
''' Response to EncryptionKeysRequest, holding three settings as plain strings.
''' </summary>
<Serializable()> _
Public Class EncryptionKeysResponse
    Implements CALNENIX.Messaging.IMessage
    Implements CALNENIX.Messaging.Authentication.IMessageWithoutSign

    Private _salt As String
    Public Property Salt() As String
        Get
            Return _salt
        End Get
        Set(ByVal value As String)
            _salt = value
        End Set
    End Property

    Private _iv As String
    Public Property IV() As String
        Get
            Return _iv
        End Get
        Set(ByVal value As String)
            _iv = value
        End Set
    End Property

    Private _passphrase As String
    Public Property PassPhrase() As String
        Get
            Return _passphrase
        End Get
        Set(ByVal value As String)
            _passphrase = value
        End Set
    End Property

    ''' <summary>
    ''' Parameterless constructor leaves Salt, IV and PassPhrase as Nothing until the properties are
    ''' set.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets all three values in one step, in the order salt, initial vector, passphrase.
    ''' </summary>
    Public Sub New(ByVal Salt As String, ByVal IV As String, ByVal PassPhrase As String)
        _salt = Salt
        _iv = IV
        _passphrase = PassPhrase
    End Sub
End Class

End Namespace
