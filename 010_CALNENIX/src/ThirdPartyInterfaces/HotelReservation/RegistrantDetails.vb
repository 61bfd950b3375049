Namespace ThirdPartyInterfaces.HotelReservation

    ''' <summary>
    ''' The registrant a hotel-reservation bridge is created for; carried by
    ''' Server.HotelReservation.Messages.CreateBridgeRequest.
    ''' </summary>
    <Serializable()>
    Public Class RegistrantDetails
    End Class

End Namespace
