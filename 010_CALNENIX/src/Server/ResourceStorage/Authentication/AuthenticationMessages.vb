Option Explicit On
Option Strict On

Imports CALNENIX.Security.Network
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.ResourceStorage.Authentication

' Direction: S -> C
''' <summary>
'''   A class that encapsulates the message for exchange services server information.
''' </summary>
<Serializable()>
Public Class UserOptionsRequest
    Implements IMessage, IMessageWithoutSign

    ''' <summary>
    '''   The property stores the seat information for the current server.
    ''' </summary>
    Public Property SeatInformation() As SeatInformation

End Class

' Direction: S -> C
''' <summary>
'''   A class that encapsulates the message for exchange services server information.
''' </summary>
<Serializable()>
Public Class UserOptionsResponse
    Implements IMessage, IMessageWithoutSign

    ''' <summary>
    '''   The property stores the user ID that is currently being used.
    ''' </summary>
    Public Property UserId() As String

    ''' <summary>
    '''   The property stores the language that the user has selected.
    ''' </summary>
    Public Property Language() As String

    ''' <summary>
    '''   The property stores the organization ID for the user's current services server.
    ''' </summary>
    Public Property OrgId() As String

    ''' <summary>
    '''   The property stores the organization unit ID for the user's current services server.
    ''' </summary>
    Public Property OrgUnitId() As String

    ''' <summary>
    '''   The property stores the database instance ID for the user's current services server.
    ''' </summary>
	Public Property InstanceId() As Int64

    ''' <summary>
    '''   The property stores the network ID that the user has across the services server connection.
    ''' </summary>
    Public Property NetworkId() As String

End Class


' Direction: C -> S
''' <summary>
'''   A class that encapsulates the message for exchange services server information.
''' </summary>
<Serializable()>
Public Class StartAuthenticationRequest
    Implements IMessage, IMessageWithoutSign

    ''' <summary>
    '''   The property stores the seat information for the current server.
    ''' </summary>
    Public Property SeatInformation() As SeatInformation
End Class

' Direction: C -> S
<Serializable()>
Public Class LDAPAuthenticationRequest
    Inherits MessageWithAccessToken
    Implements IMessageWithPreliminaryNetworkAccessToken

    ''' <summary>
    ''' These are serialized as part of the message through auto-property backing fields. Renaming a
    ''' property changes the shape that client and server must agree on.
    ''' </summary>
    Public Property UserName() As String

    Public Property Password() As String

    Public Property Domain() As String

End Class

' Direction: C -> S
<Serializable()>
Public Class ADAuthenticationRequest
    Inherits MessageWithAccessToken
    Implements IMessageWithPreliminaryNetworkAccessToken

    ''' <summary>
    ''' This is a String, whereas AuthenticationRequest.HashedPassword is a Byte array. The two
    ''' messages carry the value in different forms and are not interchangeable.
    ''' </summary>
    Public Property HashedPassword As String

End Class

' Direction: S -> C
<Serializable()>
Public Class AuthenticationResponse
    Inherits MessageWithAccessToken

End Class

' Direction: C -> S
<Serializable()>
Public Class AuthenticationRequest
    Inherits MessageWithAccessToken
    Implements IMessageWithPreliminaryNetworkAccessToken

    ''' <summary>
    ''' The array travels as part of the serialized message. The receiver gets its own deserialized
    ''' copy rather than the sender's array.
    ''' </summary>
    Public Property HashedPassword as Byte()


End Class

' Direction: S -> C
<Serializable()>
Public Class ClientVersionApprovedResponse
	Inherits MessageWithAccessToken

	' no body of the message

End Class

End Namespace
