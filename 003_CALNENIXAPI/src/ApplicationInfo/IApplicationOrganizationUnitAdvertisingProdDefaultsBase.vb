' Declares a product-type-level set of advertising defaults with no organization or unit key. It
' carries the same default flags and read-only audit fields as the organization unit version,
' minus two flags. ProductTypeCode appears only as a String, and its collection is
' IApplicationOrganizationUnitAdvertisingProdDefaultsBases.
Imports CALNENIX.API.Core
Namespace ApplicationInfo
    '************************************************************************************************
    Public Interface IApplicationOrganizationUnitAdvertisingProdDefaultsBase
        Inherits IBusinessObject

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
        ''' ProductTypeCode is the only key-like member here. It is a plain String with no ICode
        ''' companion, declared after the audit fields.
        ''' </summary>
        Property ProductTypeCode() As String
        Property DefaultUseAdvertisingRateCardPricingFlag() As Boolean
    End Interface
End Namespace
