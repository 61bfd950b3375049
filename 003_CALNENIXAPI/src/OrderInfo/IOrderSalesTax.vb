' Declares one sales tax rate row. It holds organization keys, ICode/String pairs for calculation
' method, tax category, tax level, country, company and state, and a locality made of County, City
' and a PostalLow to PostalHigh pair. It also has an effective date span, the Decimal TaxPct, and
' PosFlag and ShippingTaxableFlag.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderSalesTax
        Inherits IBusinessObject

        Property OrderSalesTaxId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property CalcMethodCode() As ICode
        Property CalcMethodCodeString() As String
        Property TaxCategoryCode() As ICode
        Property TaxCategoryCodeString() As String
        Property TaxLevelCode() As ICode
        Property TaxLevelCodeString() As String
        Property County() As String
        Property City() As String
        ''' <summary>
        ''' PostalLow and PostalHigh are declared as String, not as numbers, so values such as
        ''' leading-zero postal codes keep their text form through this interface.
        ''' </summary>
        Property PostalLow() As String
        Property PostalHigh() As String
        Property EffectiveBeginDate() As Date
        Property EffectiveEndDate() As Date
        Property TaxPct() As Decimal
        Property PosFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property ShippingTaxableFlag() As Boolean
        ''' <summary>
        ''' ARTransactionTaxes is read-only and typed from the AccountingInfo namespace, so tax rows
        ''' expose related accounting transaction taxes without letting callers replace the
        ''' collection.
        ''' </summary>
        ReadOnly Property ARTransactionTaxes() As CALNENIX.API.AccountingInfo.IARTransactionTaxes
        Property CountryCode() As ICode
        Property CountryCodeString() As String
        Property CompanyNumber() As ICode
        Property CompanyNumberString() As String
        Property StateCode() As ICode
        Property StateCodeString() As String
        Property LiabilityAccount() As String
        ''' <summary>
        ''' LiabilityAccount can be set, but its Description and KeyValue are read-only, so callers
        ''' change the account only through LiabilityAccount.
        ''' </summary>
        ReadOnly Property LiabilityAccountDescription() As String
        ReadOnly Property KeyValue() As String
        ''' <summary>
        ''' ResetAccount takes no arguments and reports its outcome as a Boolean.
        ''' </summary>
        Function ResetAccount() As Boolean

    End Interface
End Namespace
