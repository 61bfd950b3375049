' Defines serializable request and response messages for address validation. The request carries
' address lines, locality, company and postal routing fields on top of the access-token base. The
' response inherits all of those fields and adds a validity flag with a postal error code and
' description.
Option Explicit On
Option Strict On

Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.RemotingMessages

Namespace RemotingMessages.Components.AddressValidation

''' <summary> 
''' </summary>
<Serializable()> _
Public Class ValidateAddressRequest
	Inherits MessageWithAccessToken

  Public Property AddressLine1 as String

  Public Property AddressLine2 as String

  Public Property AddressLine3 as String

  Public Property AddressLine4 as String

  Public Property State as String

  Public Property City as String

  Public Property PostalCode as String

  Public Property County as String

  Public Property CompanyName as String

  Public Property PostalCarrierRoute as String

  Public Property PostalDeliveryPoint as String

  Public Property CongressionalDistrict as String

End Class

''' <summary> 
''' </summary>
<Serializable()> _
Public Class ValidateAddressResponse
	Inherits ValidateAddressRequest

  Public Property IsValid as Boolean

  Public Property PostalErrorCode as String

  Public Property PostalErrorDescription as String

End Class

End Namespace
