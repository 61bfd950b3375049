' Declares one simple shipping charge row, set by organization, unit, ship-via code, country,
' shipping calculation code and an effective date span, with a Decimal BaseOrderShipAmount and
' AmountOrPercent.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderShippingSimpleDetail
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ShipViaCode() As ICode
        Property ShipViaCodeString() As String
        ''' <summary>
        ''' ShippingCalculationCode is the field whose String form CreateNewDetail and Fill in
        ''' IOrderShippingSimpleDetails receive as CalculationCode or ShippingCalculationCode.
        ''' </summary>
        Property ShippingCalculationCode() As ICode
        Property ShippingCalculationCodeString() As String
        Property EffectiveBeginDate() As Date
        Property EffectiveEndDate() As Date
        Property BaseOrderShipAmount() As Decimal
        Property AmountOrPercent() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property CountryCode() As ICode
        Property CountryCodeString() As String
        ''' <summary>
        ''' SortedKey is read-only, so callers cannot set it directly.
        ''' </summary>
        ReadOnly Property SortedKey() As String

    End Interface
End Namespace
