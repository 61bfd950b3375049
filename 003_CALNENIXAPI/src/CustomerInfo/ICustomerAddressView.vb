' Flattened view of a customer's address. It joins the per-customer detail (type, priority, label
' lines, routing flags, status, seasonal and one-time-use data) with the address itself (lines,
' city, state, postal code, country, county), postal routing and error codes, and several district
' fields. It also exposes the owning customer as an ICustomer and preformatted label, address and
' city/state/postal strings.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAddressView
        Inherits IBusinessObject

        ReadOnly Property MasterCustomerId As String
        ReadOnly Property SubCustomerId As Integer
        ReadOnly Property CustomerAddressId As Long
        ReadOnly Property AddressTypeCode As ICode
        ReadOnly Property AddressTypeCodeString As String
        ReadOnly Property PrioritySeq As Integer
        ReadOnly Property LabelName As String
        ReadOnly Property CompanyName As String
        ReadOnly Property AttentionLine As String
        ReadOnly Property PersonalLine As String
        ReadOnly Property JobTitle As String
        ReadOnly Property MailStop As String
        ReadOnly Property AddressLabel As String
        ReadOnly Property FormattedDetail As String
        ReadOnly Property FormattedAddress As String
        ReadOnly Property APFlag As Boolean
        ReadOnly Property ShipToFlag As Boolean
        ReadOnly Property BillToFlag As Boolean
        ReadOnly Property DirectoryFlag As Boolean
        ReadOnly Property ConfidentialFlag As Boolean
        ''' <summary>
        ''' DirectoryPriority is Decimal here, while ICustomerAddressDetail declares it as Long, so
        ''' values moved between the two need a conversion.
        ''' </summary>
        ReadOnly Property DirectoryPriority As Decimal
        ReadOnly Property AddressStatusCode As ICode
        ReadOnly Property AddressStatusCodeString As String
        ReadOnly Property AddressStatusChangeDate As Date
        ReadOnly Property RecurFlag As Boolean
        ReadOnly Property SeasonalStartDate As Date
        ReadOnly Property SeasonalEndDate As Date
        ReadOnly Property OneTimeUseFlag As Boolean
        ReadOnly Property OneTimeUseOrderNumber As String
        ReadOnly Property Address1 As String
        ReadOnly Property Address2 As String
        ReadOnly Property Address3 As String
        ReadOnly Property Address4 As String
        ReadOnly Property City As String
        ReadOnly Property State As String
        ReadOnly Property PostalCode As String
        ReadOnly Property CountryCode As String
        ReadOnly Property CountryDescription As String
        ReadOnly Property County As String
        ReadOnly Property PostalCarrierRoute As String
        ReadOnly Property PostalDeliveryPoint As String
        ReadOnly Property PostalOverrideCode As ICode
        ReadOnly Property PostalOverrideCodeString As String
        ReadOnly Property PostalErrorCode As ICode
        ReadOnly Property PostalErrorCodeString As String
        ReadOnly Property CongressionalDistrict As String
        ReadOnly Property SchoolDistrict As String
        ReadOnly Property CommissionDistrict As String
        ReadOnly Property WardDistrict As String
        ReadOnly Property AssemblyDistrict As String
        ''' <summary>
        ''' OwnerSubCustomer is typed String, unlike the Integer SubCustomerId above, so comparing
        ''' the two needs a conversion.
        ''' </summary>
        ReadOnly Property OwnerMasterCustomer As String
        ReadOnly Property OwnerSubCustomer As String
        ReadOnly Property Customer As ICustomer
        ''' <summary>
        ''' WebMobileDirectory is the only property with a setter; every other member of this view
        ''' is ReadOnly.
        ''' </summary>
        Property WebMobileDirectory As Boolean

        ReadOnly Property FormattedCityStatePostal As String
    End Interface

End Namespace
