' Declares a read-only view that flattens one customer and one address into a single row. It
' includes identifiers and record type, name parts and salutations, class and status codes, and
' contact permission flags. It also includes tax ids, demographic and company range codes,
' fundraising settings, and phone, fax, email and web contacts. The address lines, flags and
' formatted labels complete the row. Every member is ReadOnly, so the customer and address cannot
' be changed through this view. ICustomerPrimaryInfoViewList loads rows by customer and address
' id.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPrimaryInfoView
        Inherits IBusinessObject

        ' Properties
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ''' <summary>
        ''' Cusmastsubid is a String that sits beside the separate MasterCustomerId and
        ''' SubCustomerId members.
        ''' </summary>
        ReadOnly Property Cusmastsubid() As String
        ReadOnly Property RecordType() As String
        ReadOnly Property CustomerLabelName() As String
        ReadOnly Property SearchName() As String
        ReadOnly Property NamePrefix() As String
        ReadOnly Property FirstName() As String
        ReadOnly Property MiddleName() As String
        ReadOnly Property LastName() As String
        ReadOnly Property NameSuffix() As String
        ReadOnly Property NameCredentials() As String
        ReadOnly Property Nickname() As String
        ReadOnly Property FormalSalutation() As String
        ReadOnly Property InformalSalutation() As String
        ''' <summary>
        ''' Every ICode member in this view has a String twin named with a String suffix, for
        ''' example CustomerClassCode and CustomerClassCodeString. CountryCode is a plain String
        ''' with a separate CountryDescription.
        ''' </summary>
        ReadOnly Property CustomerClassCode() As ICode
        ReadOnly Property CustomerClassCodeString() As String
        ReadOnly Property CustomerStatusCode() As ICode
        ReadOnly Property CustomerStatusCodeString() As String
        ''' <summary>
        ''' The Allow flags for fax, email, phone, label sales, solicitation and internal mail are
        ''' six separate Booleans.
        ''' </summary>
        ReadOnly Property AllowFaxFlag() As Boolean
        ReadOnly Property AllowEmailFlag() As Boolean
        ReadOnly Property AllowPhoneFlag() As Boolean
        ReadOnly Property AllowLabelSalesFlag() As Boolean
        ReadOnly Property AllowSolicitationFlag() As Boolean
        ReadOnly Property AllowInternalMailFlag() As Boolean
        ReadOnly Property TaxableFlag() As Boolean
        ReadOnly Property FederalTaxId() As String
        ReadOnly Property VATId() As String
        ReadOnly Property TaxExemptId() As String
        ReadOnly Property SSN() As String
        ReadOnly Property GenderCode() As ICode
        ReadOnly Property GenderCodeString() As String
        ReadOnly Property BirthDate() As Date
        ReadOnly Property EthnicityCode() As ICode
        ReadOnly Property EthnicityCodeString() As String
        ReadOnly Property AnnualIncomeRangeCode() As ICode
        ReadOnly Property AnnualIncomeRangeCodeString() As String
        ReadOnly Property JobFunctionCode() As ICode
        ReadOnly Property JobFunctionCodeString() As String
        ReadOnly Property RevenueRangeCode() As ICode
        ReadOnly Property RevenueRangeCodeString() As String
        ReadOnly Property StaffRangeCode() As ICode
        ReadOnly Property StaffRangeCodeString() As String
        ReadOnly Property FoundationFlag() As Boolean
        ReadOnly Property FundRaisingMatchingFlag() As Boolean
        ''' <summary>
        ''' The matching percent and limit are Decimals that the view carries apart from the Boolean
        ''' FundRaisingMatchingFlag.
        ''' </summary>
        ReadOnly Property FundRaisingMatchingPercent() As Decimal
        ReadOnly Property FundRaisingMatchingLimit() As Decimal
        ReadOnly Property CanPlaceOrderFlag() As Boolean
        ''' <summary>
        ''' HomePhone, WorkPhone and PrimaryPhone are separate Strings, and the primary phone's
        ''' location comes as an ICode and String pair.
        ''' </summary>
        ReadOnly Property HomePhone() As String
        ReadOnly Property WorkPhone() As String
        ReadOnly Property PrimaryPhone() As String
        ReadOnly Property PrimaryPhoneLocationCode() As ICode
        ReadOnly Property PrimaryPhoneLocationCodeString() As String
        ReadOnly Property PrimaryFax() As String
        ReadOnly Property PrimaryEmailAddress() As String
        ReadOnly Property PrimaryUrl() As String
        ReadOnly Property BillPrimaryEmployerFlag() As Boolean
        ReadOnly Property LastFirstName() As String
        ReadOnly Property LabelName() As String
        ReadOnly Property AddressTypeCode() As ICode
        ReadOnly Property AddressTypeCodeString() As String
        ''' <summary>
        ''' CustomerAddressId is a Long and is the third key the list's Fill takes, after
        ''' MasterCustomerId and SubCustomerId.
        ''' </summary>
        ReadOnly Property CustomerAddressId() As Long
        ReadOnly Property FormattedDetail() As String
        ReadOnly Property CompanyName() As String
        ReadOnly Property JobTitle() As String
        ReadOnly Property MailStop() As String
        ReadOnly Property AttentionLine() As String
        ReadOnly Property PersonalLine() As String
        ''' <summary>
        ''' ShipTo, BillTo, Confidential and OneTimeUse are independent Boolean address flags.
        ''' </summary>
        ReadOnly Property ShipToFlag() As Boolean
        ReadOnly Property BillToFlag() As Boolean
        ReadOnly Property ConfidentialFlag() As Boolean
        ReadOnly Property OneTimeUseFlag() As Boolean
        ReadOnly Property AddressStatusCode() As ICode
        ReadOnly Property AddressStatusCodeString() As String
        ReadOnly Property Address1() As String
        ReadOnly Property Address2() As String
        ReadOnly Property Address3() As String
        ReadOnly Property Address4() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property PostalCode() As String
        ReadOnly Property CountryCode() As String
        ReadOnly Property CountryDescription() As String
        ReadOnly Property County() As String
        ''' <summary>
        ''' FormattedAddress, AddressLabel and AddressLabelReversed are Strings that are distinct
        ''' from the raw lines Address1 to Address4, City, State, PostalCode and County.
        ''' </summary>
        ReadOnly Property FormattedAddress() As String
        ReadOnly Property AddressLabel() As String
        ReadOnly Property AddressLabelReversed() As String
        ReadOnly Property DisplayAddressDetailFirstFlag() As Boolean
        ''' <summary>
        ''' The organization ids come last and are not among the Fill keys.
        ''' </summary>
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String

    End Interface
End Namespace
