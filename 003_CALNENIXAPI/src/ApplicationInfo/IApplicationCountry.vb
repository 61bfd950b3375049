' Declares the contract for one country record. It holds editable country, phone, EU/VAT and
' currency settings and read-only audit stamps. It also gives read-only navigation to related
' states, customer addresses, product warehouses, and phone and address structures. Several code
' values are exposed twice, as a Core.ICode and as a String, so a caller can set whichever form it
' has.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationCountry
        Inherits IBusinessObject

        Property CountryCode As String
        Property CountryDescription As String
        Property ActiveFlag As Boolean
        Property ValidateStateFlag As Boolean
        Property ValidatePostalCodeFlag As Boolean
        Property PhoneCountryCode As String
        Property PhoneFormat As String
        Property EuCountryFlag As Boolean
        Property VATPrefix As String
        Property CurrencyCode As String

        ''' <summary>
        ''' The audit fields and ConcurrencyId are read-only, so code holding only this interface
        ''' cannot write them.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long


        ReadOnly Property States As IApplicationStates
        ReadOnly Property CustomerAddresses As CustomerInfo.ICustomerAddresses
        ReadOnly Property ProductWarehouses As ProductInfo.IProductWarehouses
        ReadOnly Property PhoneStructures As CustomerInfo.ICustomerPhoneStructures

        Property AddressInterface As Core.ICode
        Property AddressInterfaceString As String

        ReadOnly Property AddressStructures As CustomerInfo.ICustomerAddressStructures

        ''' <summary>
        ''' The PhoneStructures property and the GetPhoneStructures function return the same
        ''' collection type. The two formatted-structure functions return a single String rather
        ''' than a collection.
        ''' </summary>
        Function GetPhoneStructures() As CustomerInfo.ICustomerPhoneStructures
        Function GetFormattedAddressStructure() As String
        Function GetFormattedPhoneStructure() As String

        Property ContinentCode As String
        Property ContinentDescription As String
        Property PrimaryLanguage As Core.ICode
        Property PrimaryLanguageString As String
        Property ISO2CountryCode As String
        Property AuditContinentCode As Core.ICode
        Property AuditContinentCodeString As String
        Property DisplayOrder As Integer
        Property WorldBankRegionCode As Core.ICode
        Property WorldBankRegionCodeString As String

    End Interface

End Namespace
