' Contract for a prospect identified by a String ProspectId. It covers name parts, a company link,
' a postal address with carrier-route and delivery-point validation fields, phone, fax and email,
' revenue and staff ranges, and solicitation consent. SearchName, LabelName, FormattedAddress and
' FormattedDetail can be set directly. They also have matching parameterless Subs that return
' nothing, so any result those Subs produce can surface only through the object's state. Read-only
' members link to the company, city, state, postal code, list, address structures, customers,
' activities, list details, mail details and map masters.
Option Strict Off
Option Explicit On
Imports CALNENIX.RemotingMessages.Components.AddressValidation


Namespace MarketingInfo
    Public Interface IMarketingProspect
        Inherits CALNENIX.API.Core.IBusinessObject
        Property ProspectId() As String
        Property SearchName() As String
        Property LabelName() As String
        Property FirstName() As String
        Property MiddleName() As String
        Property LastName() As String
        Property CustomerClassCode() As CALNENIX.API.Core.ICode
        Property CustomerClassCodeString() As String
        Property CustomerStatusCode() As CALNENIX.API.Core.ICode
        Property CustomerStatusCodeString() As String
        Property CompanyMasterCustomer() As String
        ''' <summary>
        ''' The company is given as a String master plus an Integer sub value. CompanyInfo returns
        ''' it as a single ICustomer.
        ''' </summary>
        Property CompanySubCustomer() As Integer
        Property CompanyName() As String
        Property AttentionLine() As String
        Property PersonalLine() As String
        Property JobTitle() As String
        Property MailStop() As String
        Property FormattedDetail() As String
        Property Address1() As String
        Property Address2() As String
        Property Address3() As String
        Property Address4() As String
        Property City() As String
        Property State() As String
        Property PostalCode() As String
        Property CountryDescription() As String
        Property County() As String
        Property FormattedAddress() As String
        Property AddressTypeCode() As CALNENIX.API.Core.ICode
        Property AddressTypeCodeString() As String
        Property AddressStatusCode() As CALNENIX.API.Core.ICode
        Property AddressStatusCodeString() As String
        Property AddressStatusChangeDate() As Date
        Property PostalCarrierRoute() As String
        Property PostalDeliveryPoint() As String
        Property PostalOverrideCode() As CALNENIX.API.Core.ICode
        Property PostalOverrideCodeString() As String
        Property PostalErrorCode() As CALNENIX.API.Core.ICode
        Property PostalErrorCodeString() As String
        Property CongressionalDistrict() As String
        Property HomePhone() As String
        Property OfficePhone() As String
        Property Fax() As String
        Property Email() As String
        Property JobFunctionCode() As CALNENIX.API.Core.ICode
        Property JobFunctionCodeString() As String
        Property RevenueRangeCode() As CALNENIX.API.Core.ICode
        Property RevenueRangeCodeString() As String
        ''' <summary>
        ''' Revenue and StaffSize are Long numbers kept beside their range codes. The contract does
        ''' not tie a number to its range.
        ''' </summary>
        Property Revenue() As Long
        Property StaffRangeCode() As CALNENIX.API.Core.ICode
        Property StaffRangeCodeString() As String
        Property StaffSize() As Long
        ''' <summary>
        ''' A Date cannot be null. If an implementation assigns Nothing to SolicitationRemovalDate,
        ''' it reads back as 1/1/0001, not as empty.
        ''' </summary>
        Property AllowSolicitationFlag() As Boolean
        Property SolicitationRemovalDate() As Date
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' Ssn is held as a String, so its characters are kept exactly as given, with no numeric
        ''' conversion.
        ''' </summary>
        Property Ssn() As String
        Property RecordType() As CALNENIX.API.Core.ICode
        Property RecordTypeString() As String
        Property NamePrefix() As CALNENIX.API.Core.ICode
        Property NamePrefixString() As String
        Property NameSuffix() As CALNENIX.API.Core.ICode
        Property NameSuffixString() As String
        Property NameCredentials() As String
        ReadOnly Property CompanyInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ''' <summary>
        ''' CityInfo and PostalCodeInfo share the type IApplicationPostalCodes.
        ''' </summary>
        ReadOnly Property CityInfo() As CALNENIX.API.ApplicationInfo.IApplicationPostalCodes
        ReadOnly Property StateInfo() As CALNENIX.API.ApplicationInfo.IApplicationStates
        ReadOnly Property PostalCodeInfo() As CALNENIX.API.ApplicationInfo.IApplicationPostalCodes
        Property ListCode() As String
        ReadOnly Property ListCodeInfo() As IMarketingListMaster
        ReadOnly Property AddressStructureInfo() As CALNENIX.API.CustomerInfo.ICustomerAddressStructures
        Property ResidentialDeliveryIndicator() As CALNENIX.API.Core.ICode
        Property ResidentialDeliveryIndicatorString() As String
        Property FIPSCountyNumber() As String
        Property USLotCode() As String
        Property USLotSequence() As String
        Property USLotHex() As String
        Property DeliveryPointValidationStatusCode() As CALNENIX.API.Core.ICode
        Property DeliveryPointValidationStatusCodeString() As String
        Property DPVCommercialMailReceivingAgencyCode() As CALNENIX.API.Core.ICode
        Property DPVCommercialMailReceivingAgencyCodeString() As String
        ''' <summary>
        ''' CustomerInfo returns the plural ICustomers, unlike the singular CompanyInfo.
        ''' </summary>
        ReadOnly Property CustomerInfo() As CALNENIX.API.CustomerInfo.ICustomers
        ReadOnly Property MarketProspectActivitiesInfo() As IMarketingProspectActivities
        ReadOnly Property MarketingListDetails() As IMarketingListDetails
        ReadOnly Property MarketingMailDetails() As IMarketingMailDetails
        ReadOnly Property MarketingMapMasters() As IMarketingListMapMasters
        Sub FormatAddress()
        Sub FormatDetail()
        Sub BuildSearchName()
        Sub BuildLabelName()
        Property CountryCode() As CALNENIX.API.Core.ICode
        Property CountryCodeString() As String
        ''' <summary>
        ''' Both validation markers are settable Booleans, so a caller can set them without calling
        ''' ValidateAddress.
        ''' </summary>
        Property IsAddressValidated() As Boolean
        Property IsAddressValidationAutoRespond() As Boolean
        Property OriginalSourceCode() As CALNENIX.API.Core.ICode
        Property OriginalSourceCodeString() As String
        ''' <summary>
        ''' ProspectID and ListCode are passed in explicitly. They need not match this object's own
        ''' ProspectId and ListCode, and the result comes back as a String.
        ''' </summary>
        Function ConvertProspectToCustomer(ByVal ProspectID As String, ByVal ListCode As String) As String
        ''' <summary>
        ''' ValidateAddressResponse comes from CALNENIX.RemotingMessages.Components.AddressValidation, so any project
        ''' compiling against this interface must reference the assembly that defines it.
        ''' </summary>
        Function ValidateAddress() As ValidateAddressResponse
        ''' <summary>
        ''' The footnote code is settable, while the footnote text beside it is read-only.
        ''' </summary>
        Property DeliveryPointValidationFootnoteCode() As String
        ReadOnly Property DeliveryPointValidationFootnote() As String
        ''' <summary>
        ''' PrintLabel takes no arguments and returns a String.
        ''' </summary>
        Function PrintLabel() As String
    End Interface
End Namespace
