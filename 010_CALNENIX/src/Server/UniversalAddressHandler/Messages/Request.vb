' Carries an address to validate, together with the name of the handler to use and that handler's
' setup values, as a serializable message with an access token.
Imports CALNENIX.Common
Imports CALNENIX.Messaging.Authentication

Namespace Server.UniversalAddressHandler.Messages
  ''' <summary>
  ''' Represents a request for validating an address.
  ''' </summary>
  <Serializable()>
  Public Class Request
    Inherits MessageWithAccessToken

    Public Property CompanyName As String
    Public Property AddressLine1 As String
    Public Property AddressLine2 As String
    Public Property AddressLine3 As String
    Public Property AddressLine4 As String
    Public Property City As String
    Public Property State As String
    Public Property PostalCode As String
    Public Property Country As String
    Public Property AddressHandler As String

    ''' <summary>
    ''' Serializing the message also serializes this Hashtable, so its keys and values must be
    ''' serializable types.
    ''' </summary>
    Public Property htAddressHandlerSetupValues As Hashtable

  End Class

End Namespace
