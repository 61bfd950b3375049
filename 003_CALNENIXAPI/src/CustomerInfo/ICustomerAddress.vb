' Defines the contract for a customer address: the stored lines and the postal, district and
' delivery-point fields, read-only audit and lookup objects, and methods that build a formatted
' address and return validation, geocode and Boolean check results. Country, state and postal-code
' lookups use ApplicationInfo types.
Option Explicit On
Option Strict On 

Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.RemotingMessages.Components.AddressValidation  'CodeReview-crossproject

Namespace CustomerInfo

    Public Interface ICustomerAddress
        Inherits CALNENIX.API.Core.IBusinessObject

        '--> file object fields
        Property CustomerAddressId() As Long
        ''' <summary>
        ''' MasterCustomerId and SubCustomerId use the same String/Integer pair as the other
        ''' customer records; CustomerInformation near the end is the read-only ICustomer
        ''' counterpart.
        ''' </summary>
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property Address1() As String
        Property Address2() As String
        Property Address3() As String
        Property Address4() As String
        Property City() As String
        Property State() As String
        Property PostalCode() As String
        Property CountryDescription() As String
        Property County() As String
        ''' <summary>
        ''' FormattedAddress is settable, and BuildFormattedAddress returns nothing, so any text it
        ''' builds can only be seen through the object's properties afterwards.
        ''' </summary>
        Property FormattedAddress() As String
        ''' <summary>
        ''' The status, postal override and postal error codes, like CountryCode, RDICode and the
        ''' DPV codes, are each a settable Core.ICode with a String twin.
        ''' </summary>
        Property AddressStatusCode() As Core.ICode
        Property AddressStatusCodeString() As String
        Property OneTimeUseFlag() As Boolean
        Property PostalCarrierRoute() As String
        Property PostalDeliveryPoint() As String
        Property PostalOverrideCode() As Core.ICode
        Property PostalOverrideCodeString() As String
        Property PostalErrorCode() As Core.ICode
        Property PostalErrorCodeString() As String
        Property CongressionalDistrict() As String
        Property SchoolDistrict() As String
        Property CommissionDistrict() As String
        Property WardDistrict() As String
        Property AssemblyDistrict() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' Details, CustomerAddressStructures and CustomerAddressStructuresAll are read-only
        ''' collections; the last two share one type, ICustomerAddressStructures.
        ''' </summary>
        ReadOnly Property Details() As CustomerInfo.ICustomerAddressDetails

        '--> reference object fields
        ReadOnly Property Country() As IApplicationCountry
        ReadOnly Property CustomerAddressStructures() As CustomerInfo.ICustomerAddressStructures
        ReadOnly Property CustomerAddressStructuresAll() As CustomerInfo.ICustomerAddressStructures 'PinnacleImprovements-262 
        ''' <summary>
        ''' PostalCodeInfo and CityInfo are both typed IApplicationPostalCodes.
        ''' </summary>
        ReadOnly Property PostalCodeInfo() As IApplicationPostalCodes
        ReadOnly Property StateInfo() As IApplicationStates
        ReadOnly Property CityInfo() As IApplicationPostalCodes

        ''' <summary>
        ''' CanEdit is a read-only Boolean property, while CanUpdateAddress below is a Boolean
        ''' method; the contract declares both.
        ''' </summary>
        ReadOnly Property CanEdit() As Boolean
        Property CountryCode As Core.ICode
        Property CountryCodeString As String
        ''' <summary>
        ''' ValidatedBy and ValidatedOn are settable, unlike the read-only AddedBy/ChangedBy audit
        ''' pair.
        ''' </summary>
        Property ValidatedBy As String
        ''' <summary>
        ''' ValidatedOn and AddressChangeDate are DateTime values, so "never" cannot be Nothing;
        ''' assigning Nothing stores DateTime.MinValue.
        ''' </summary>
        Property ValidatedOn As DateTime

        'incoreplus-5945
        Property FIPSCountyNumber As String
        Property RDICode As Core.ICode
        Property RDICodeString As String
        Property USLotCode As String
        Property USLotSequence As String
        Property USLotHex As String
        Property DPVStatusCode As Core.ICode
        Property DPVStatusCodeString As String
        Property DPVCMRACode As Core.ICode
        Property DPVCMRACodeString As String

        'PinnacleImprovements-253
        Property IsAddressValidated() As Boolean
        Property IsAddressValidationAutoRespond() As Boolean
        ReadOnly Property AddressChangeDate() As DateTime
        Property IsDefaultCountryCode() As Boolean
        Property CanAddressFieldsBeMarkedRequired() As Boolean
        ''' <summary>
        ''' Latitude and Longitude are Decimal rather than Double, so stored coordinates avoid
        ''' binary rounding; AddressLocation offers a read-only geographic object alongside them.
        ''' </summary>
        Property Latitude() As Decimal 'PinnacleImprovements-783
        Property Longitude() As Decimal 'PinnacleImprovements-783

        ''' <summary>
        ''' DPVFootnoteCode is settable, and DPVFootnote beside it is read-only.
        ''' </summary>
        Property DPVFootnoteCode() As String 'PinnacleImprovements-909
        ReadOnly Property DPVFootnote() As String 'PinnacleImprovements-909
        ''' <summary>
        ''' DPVVacantFlag and DPVMailCanBeDeliveredFlag are Strings, not Booleans, so they hold text
        ''' values.
        ''' </summary>
        Property DPVVacantFlag() As String 'PinnacleImprovements-1057 
        Property DPVMailCanBeDeliveredFlag() As String 'PinnacleImprovements-1057 

        'PinnacleImprovements-1065
        Property FormattedCityStatePostal() As String 'PinnacleImprovements-1085 (Reconciled with the right returned type so that it can be consumed in OLSU)

        ReadOnly Property CustomerInformation() As CustomerInfo.ICustomer
        ReadOnly Property AddressLocation() As CustomerInfo.ICustomerAddressGeographicLocation 'PinnacleImprovements-783
        Property SFDCFormattedAddress() As String 'PinnacleImprovements-1112


        Sub BuildFormattedAddress()
        ''' <summary>
        ''' Returns a type from CALNENIX.RemotingMessages.Components.AddressValidation, so every user of this contract also
        ''' depends on that namespace.
        ''' </summary>
        Function ValidateAddress() As ValidateAddressResponse 'CodeReview-crossproject
        ''' <summary>
        ''' Returns a GeoCodeAddressResponse from the same address validation messages namespace as
        ''' ValidateAddress.
        ''' </summary>
        Function GeoCodeAdddress() As GeoCodeAddressResponse 'CodeReview-crossproject
        ''' <summary>
        ''' IsPostalCodeValid and IsCityValid take no arguments, so they can only check values
        ''' already held by the address object.
        ''' </summary>
        Function IsPostalCodeValid() As Boolean
        Function IsCityValid() As Boolean
        Function CanUpdateAddress() As Boolean 'incoreplus-8799
        ''' <summary>
        ''' GetFormattedCityStateAndCountry returns a String on demand, separate from the settable
        ''' FormattedCityStatePostal property.
        ''' </summary>
        Function GetFormattedCityStateAndCountry() As String 'PinnacleImprovements-1085

    End Interface


End Namespace
