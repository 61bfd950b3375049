' Holds the serializable request and response of the bridge-creation exchange: login, partner,
' version, URL and registrant details go in, and a bridge id with an error message comes back.
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.ThirdPartyInterfaces.HotelReservation

Namespace Server.HotelReservation.Messages

    <Serializable()>
    Public Class CreateBridgeRequest
        Inherits MessageWithAccessToken

        Public Property UserName As String
        Public Property Password As String
        Public Property PartnerID As String
        Public Property Version As String
        Public Property URL As String
        Public Property RegistrantDetails As RegistrantDetails

    End Class

    <Serializable()>
    Public Class CreateBridgeResponse
        Inherits MessageWithAccessToken

        Public Property BridgeId As String
        Public Property ErrorMessage As String

        ''' <summary>
        ''' Declaring this removes the implicit parameterless constructor, so every response must be
        ''' built with both values supplied, even when one of them is Nothing.
        ''' </summary>
        Public Sub New(BridgeId As String, ErrorMessage As String)
            Me.BridgeId = BridgeId
            Me.ErrorMessage = ErrorMessage
        End Sub

    End Class

End Namespace
