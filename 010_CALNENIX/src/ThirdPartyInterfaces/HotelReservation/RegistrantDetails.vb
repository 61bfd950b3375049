Namespace ThirdPartyInterfaces.HotelReservation

    ''' <summary>
    ''' The registrant a hotel-reservation bridge is created for; carried by
    ''' Server.HotelReservation.Messages.CreateBridgeRequest. No caller reads a member yet.
    ''' </summary>
    <Serializable()>
    Public Class RegistrantDetails
    End Class

End Namespace
