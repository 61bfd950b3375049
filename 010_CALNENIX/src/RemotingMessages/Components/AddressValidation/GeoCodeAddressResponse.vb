Namespace RemotingMessages.Components.AddressValidation

    ''' <summary>
    ''' The answer to geocoding an address; like ValidateAddressResponse it carries the address back.
    ''' </summary>
    <Serializable()>
    Public Class GeoCodeAddressResponse
        Inherits ValidateAddressResponse
    End Class

End Namespace
