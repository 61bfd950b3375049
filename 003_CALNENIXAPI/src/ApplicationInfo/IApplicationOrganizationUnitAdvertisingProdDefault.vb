' Declares one advertising product default of an organization unit, keyed by organization, unit
' and product type code. The product type is available as both an ICode and a String. The
' remaining members are default Boolean flags and read-only audit fields.
' IApplicationOrganizationUnitAdvertisingProdDefaults holds these, and the organization unit
' exposes that collection as AdvertisingProductDefaults.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '************************************************************************************************
    Public Interface IApplicationOrganizationUnitAdvertisingProdDefault
        Inherits IBusinessObject

        '*****************************************************
        'Primary Key Properties

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        ''' <summary>
        ''' The product type key comes as an ICode/String pair, whereas the Base variant keeps only
        ''' the String form.
        ''' </summary>
        Property ProductTypeCode() As ICode
        Property ProductTypeCodeString() As String

        '*****************************************************

        Property PrintAdFlag() As Boolean

        Property WebAdFlag() As Boolean

        Property DefaultRequiresContractFlag() As Boolean

        Property DefaultFulfillsFreqFlag() As Boolean

        Property DefaultInclInPercentFeeFlag() As Boolean

        Property DefaultEligForCommissionFlag() As Boolean

        Property DefaultRenewableFlag() As Boolean

        Property DefaultInclInPgPlanFlag() As Boolean

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' IncludeInDisplayAdPageCountFlag and DefaultEligibleForAgencyCommissionFlag have no
        ''' counterpart in IApplicationOrganizationUnitAdvertisingProdDefaultsBase, so a copy from
        ''' the Base type has no source for them.
        ''' </summary>
        Property IncludeInDisplayAdPageCountFlag() As Boolean

        Property DefaultEligibleForAgencyCommissionFlag() As Boolean

        Property DefaultUseAdvertisingRateCardPricingFlag() As Boolean

    End Interface

End Namespace
