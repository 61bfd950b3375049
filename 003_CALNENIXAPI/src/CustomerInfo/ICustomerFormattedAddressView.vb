' Declares a read-only view that joins one customer address with the owning customer's name,
' contact, tax, demographic, fund raising and audit fields, plus ready-made display strings. Every
' member is a ReadOnly property, so nothing can be changed through this interface. Coded values
' come in pairs: an ICode property and a String-typed ...CodeString property with the same stem.
' Rows of this view are held and loaded by ICustomerFormattedAddressViewList, whose Fill takes the
' values exposed here as AddressValidationOwnerMasterCustomer, AddressValidationOwnerSubCustomer
' and CustomerAddressId.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerFormattedAddressView
        Inherits IBusinessObject

        ''' <summary>
        ''' Owner identity of the address. Unlike SubCustomerId further down, which is an Integer,
        ''' the owner's sub part is typed String, so comparing the two needs an explicit conversion.
        ''' </summary>
        ReadOnly Property AddressValidationOwnerMasterCustomer As String
        ReadOnly Property AddressValidationOwnerSubCustomer As String
        ''' <summary>
        ''' Long id of the address. Together with the two owner values above, it makes up the
        ''' argument list of ICustomerFormattedAddressViewList.Fill, with the same types.
        ''' </summary>
        ReadOnly Property CustomerAddressId As Long
        ''' <summary>
        ''' Each ICode property is paired with a String property of the same stem, such as
        ''' AddressTypeCode with AddressTypeCodeString. Callers choose between the code object and
        ''' the plain string.
        ''' </summary>
        ReadOnly Property AddressTypeCode As ICode
        ReadOnly Property AddressTypeCodeString As String
        ReadOnly Property AddressStatusCode As ICode
        ReadOnly Property AddressStatusCodeString As String
        ReadOnly Property CompanyName As String
        ReadOnly Property AttentionLine As String
        ReadOnly Property PersonalLine As String
        ReadOnly Property JobTitle As String
        ReadOnly Property MailStop As String
        ''' <summary>
        ''' Four separate street lines. No member says how many are filled, so code that formats an
        ''' address must allow any of them to be empty or Nothing.
        ''' </summary>
        ReadOnly Property Address1 As String
        ReadOnly Property Address2 As String
        ReadOnly Property Address3 As String
        ReadOnly Property Address4 As String
        ReadOnly Property City As String
        ReadOnly Property State As String
        ReadOnly Property PostalCode As String
        ReadOnly Property CountryCode As String
        ReadOnly Property CountryDescription As String
        ReadOnly Property ShortAddress As String
        ReadOnly Property AddressLabel As String
        ''' <summary>
        ''' There are six formatted strings: internal, external and direxternal variants of the
        ''' detail block, and the same three for the address block. The suffixes are spelled in
        ''' lower case exactly as declared, so bindings must match that spelling.
        ''' </summary>
        ReadOnly Property FormattedDetailinternal As String
        ReadOnly Property FormattedDetailexternal As String
        ReadOnly Property FormattedDetaildirexternal As String
        ReadOnly Property FormattedAddressinternal As String
        ReadOnly Property FormattedAddressexternal As String
        ReadOnly Property FormattedAddressdirexternal As String
        ReadOnly Property PostalCarrierRoute As String
        ReadOnly Property PostalDeliveryPoint As String
        ReadOnly Property PostalOverrideCode As ICode
        ReadOnly Property PostalOverrideCodeString As String
        ReadOnly Property PostalErrorCode As ICode
        ReadOnly Property PostalErrorCodeString As String
        ReadOnly Property County As String
        ReadOnly Property CongressionalDistrict As String
        ReadOnly Property SchoolDistrict As String
        ReadOnly Property CommissionDistrict As String
        ReadOnly Property WardDistrict As String
        ReadOnly Property AssemblyDistrict As String
        ''' <summary>
        ''' APFlag, ShipToFlag and BillToFlag are Boolean.
        ''' </summary>
        ReadOnly Property APFlag As Boolean
        ReadOnly Property ShipToFlag As Boolean
        ReadOnly Property BillToFlag As Boolean
        ''' <summary>
        ''' The AddressValidation flag and priority members are typed String, not Boolean, so they
        ''' have to be tested by string comparison rather than with Boolean logic.
        ''' </summary>
        ReadOnly Property AddressValidationDirectoryFlag As String
        ReadOnly Property AddressValidationConfidentialFlag As String
        ReadOnly Property AddressValidationDirectoryPriority As String
        ReadOnly Property AddressValidationStatusCode As String
        ''' <summary>
        ''' Date is a .NET value type, so this member and the other Date members (seasonal range,
        ''' status, birth, removal and audit dates) can never be Nothing. Assigning Nothing to a
        ''' Date yields Date.MinValue, so an unset date has to be detected by comparing against that
        ''' value or another sentinel.
        ''' </summary>
        ReadOnly Property AddressValidationStatusChangeDate As Date
        ReadOnly Property RecurFlag As Boolean
        ''' <summary>
        ''' The seasonal start and end are two independent Dates. Nothing in the contract requires
        ''' the start to come before the end, so code using them as a range should check the order.
        ''' </summary>
        ReadOnly Property SeasonalStartDate As Date
        ReadOnly Property SeasonalEndDate As Date
        ''' <summary>
        ''' OneTimeUseFlag is a Boolean, and the order number that goes with it is a separate
        ''' String.
        ''' </summary>
        ReadOnly Property OneTimeUseFlag As Boolean
        ReadOnly Property OneTimeUseOrderNumber As String
        ''' <summary>
        ''' The customer's own identity uses a String master id and an Integer sub id, the same
        ''' types as ICustomerHouseholdView and ICustomerHouseholdMember, so values can be passed
        ''' between them without conversion.
        ''' </summary>
        ReadOnly Property MasterCustomerId As String
        ReadOnly Property SubCustomerId As Integer
        ReadOnly Property CustomerOrganizationId As String
        ReadOnly Property CustomerOrganizationUnitId As String
        ReadOnly Property RecordType As String
        ReadOnly Property SearchName As String
        ReadOnly Property LabelName As String
        ReadOnly Property NamePrefix As String
        ReadOnly Property FirstName As String
        ReadOnly Property MiddleName As String
        ReadOnly Property LastName As String
        ReadOnly Property NameSuffix As String
        ReadOnly Property NameCredentials As String
        ReadOnly Property Nickname As String
        ReadOnly Property FormalSalutation As String
        ReadOnly Property InformalSalutation As String
        ReadOnly Property CustomerClassCode As ICode
        ReadOnly Property CustomerClassCodeString As String
        ReadOnly Property CustomerStatusCode As ICode
        ReadOnly Property CustomerStatusCodeString As String
        ReadOnly Property CustomerStatusDate As Date
        ReadOnly Property AllowFaxFlag As Boolean
        ReadOnly Property AllowEmailFlag As Boolean
        ReadOnly Property AllowPhoneFlag As Boolean
        ReadOnly Property AllowLabelSalesFlag As Boolean
        ReadOnly Property AllowSolicitationFlag As Boolean
        ReadOnly Property AllowInternalMailFlag As Boolean
        ReadOnly Property SolicitationRemovalDate As Date
        ReadOnly Property CanPlaceOrderFlag As Boolean
        ReadOnly Property BillPrimaryAccountFlag As Boolean
        ReadOnly Property BillPrimaryEmployerFlag As Boolean
        ReadOnly Property TaxableFlag As Boolean
        ReadOnly Property FederalTaxId As String
        ReadOnly Property VATId As String
        ReadOnly Property TaxExemptId As String
        ReadOnly Property SSN As String
        ReadOnly Property GenderCode As ICode
        ReadOnly Property GenderCodeString As String
        ReadOnly Property BirthDate As Date
        ReadOnly Property EthnicityCode As ICode
        ReadOnly Property EthnicityCodeString As String
        ReadOnly Property AnnualIncomeRangeCode As ICode
        ReadOnly Property AnnualIncomeRangeCodeString As String
        ReadOnly Property JobFunctionCode As ICode
        ReadOnly Property JobFunctionCodeString As String
        ReadOnly Property PrimaryJobTitle As String
        ReadOnly Property RevenueRangeCode As ICode
        ReadOnly Property RevenueRangeCodeString As String
        ReadOnly Property StaffRangeCode As ICode
        ReadOnly Property StaffRangeCodeString As String
        ReadOnly Property FoundationFlag As Boolean
        ReadOnly Property FundRaisingMatchingFlag As Boolean
        ''' <summary>
        ''' The matching percent and the limit are both Decimal. The contract does not fix whether a
        ''' percent is stored as, for example, 50 or 0.5, so check the loader before doing
        ''' arithmetic with it.
        ''' </summary>
        ReadOnly Property FundRaisingMatchingPercent As Decimal
        ReadOnly Property FundRaisingMatchingLimit As Decimal
        ReadOnly Property ListCode As ICode
        ReadOnly Property ListCodeString As String
        ReadOnly Property EnforceCommitteeStructureFlag As Boolean
        ReadOnly Property NotADuplicateFlag As Boolean
        ''' <summary>
        ''' The merge target follows the same split as the customer identity: a String master id and
        ''' an Integer sub id.
        ''' </summary>
        ReadOnly Property MergedToMasterCustomer As String
        ReadOnly Property MergedToSubCustomer As Integer
        ReadOnly Property ExhibitorFlag As Boolean
        ReadOnly Property VipCommitteePriority As Integer
        ReadOnly Property PrimaryPhone As String
        ReadOnly Property PrimaryFax As String
        ReadOnly Property PrimaryEmailAddress As String
        ReadOnly Property PrimaryUrl As String
        ReadOnly Property HomePhone As String
        ReadOnly Property WorkPhone As String
        ''' <summary>
        ''' The location code for each primary channel also has an ICode form and a String form.
        ''' </summary>
        ReadOnly Property PrimaryPhoneLocationCode As ICode
        ReadOnly Property PrimaryPhoneLocationCodeString As String
        ReadOnly Property PrimaryFaxLocationCode As ICode
        ReadOnly Property PrimaryFaxLocationCodeString As String
        ReadOnly Property PrimaryEmailLocationCode As ICode
        ReadOnly Property PrimaryEmailLocationCodeString As String
        ''' <summary>
        ''' Each publish flag is a plain Boolean, one for each channel: primary phone, fax and
        ''' email, home phone and work phone.
        ''' </summary>
        ReadOnly Property PublishPrimaryPhoneFlag As Boolean
        ReadOnly Property PublishPrimaryFaxFlag As Boolean
        ReadOnly Property PublishPrimaryEmailFlag As Boolean
        ReadOnly Property PublishHomePhoneFlag As Boolean
        ReadOnly Property PublishWorkPhoneFlag As Boolean
        ReadOnly Property DefaultLanguageCode As String
        ReadOnly Property ImageId As Long
        ReadOnly Property PreferredCommunicationMethodCode As ICode
        ReadOnly Property PreferredCommunicationMethodCodeString As String
        ''' <summary>
        ''' LastFirstName and LastFirstFullName are two separate precomputed strings.
        ''' </summary>
        ReadOnly Property LastFirstName As String
        ReadOnly Property LastFirstFullName As String
        ReadOnly Property Cusmastsubid As String
        ReadOnly Property Cusmastsubidnozeros As String
        ReadOnly Property Cusmastsubidnozerosparen As String
        ReadOnly Property Customerclassstatuscaption As String
        ''' <summary>
        ''' Age is an Integer here. ICustomerHouseholdMember, by contrast, declares Age as a String
        ''' and gives the Integer form as AgeYear.
        ''' </summary>
        ReadOnly Property Age As Integer
        ReadOnly Property AgeClassification As String
        ''' <summary>
        ''' The contact display strings come in internal and external forms, each with its own
        ''' caption string. The capitalization of names such as PrimaryphoneInternal and
        ''' HomePhnotpriminternal is irregular, so copy the names exactly when binding.
        ''' </summary>
        ReadOnly Property PrimaryphoneInternal As String
        ReadOnly Property PrimaryphoneInternalcaption As String
        ReadOnly Property PrimaryphoneExternal As String
        ReadOnly Property PrimaryphoneExternalcaption As String
        ReadOnly Property EmailInternalcaption As String
        ReadOnly Property EmailExternal As String
        ReadOnly Property EmailExternalcaption As String
        ReadOnly Property FaxInternalcaption As String
        ReadOnly Property FaxExternal As String
        ReadOnly Property FaxExternalcaption As String
        ReadOnly Property WebCaption As String
        ''' <summary>
        ''' Home and work phones each have notprim internal and external values with captions, plus
        ''' separate plain internal and external captions.
        ''' </summary>
        ReadOnly Property HomePhnotpriminternal As String
        ReadOnly Property HomePhnotprimintcaption As String
        ReadOnly Property HomePhinternalcaption As String
        ReadOnly Property HomePhnotprimexternal As String
        ReadOnly Property HomePhnotprimextcaption As String
        ReadOnly Property HomePhexternalcaption As String
        ReadOnly Property WorkPhnotpriminternal As String
        ReadOnly Property WorkPhnotprimintcaption As String
        ReadOnly Property WorkPhinternalcaption As String
        ReadOnly Property WorkPhnotprimexternal As String
        ReadOnly Property WorkPhnotprimextcaption As String
        ReadOnly Property WorkPhexternalcaption As String
        ''' <summary>
        ''' Unlike the writable entity interfaces in this namespace, this view has audit fields but
        ''' no ConcurrencyId.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
    End Interface

End Namespace
