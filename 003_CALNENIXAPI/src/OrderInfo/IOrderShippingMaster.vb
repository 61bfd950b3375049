' Declares one shipping method master, set by organization, unit, ship-via code and country. It
' carries VAT rate, delivery term and transport mode codes, each as an ICode/String pair, plus
' VATTaxableFlag, AvailableToWebFlag and InternationalOnly. It ties together the shipping
' accounts, the simple details split by calculation kind, and the weight or price schedules.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderShippingMaster
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ShipViaCode() As ICode
        Property ShipViaCodeString() As String
        Property VATRateCode() As ICode
        Property VATRateCodeString() As String
        Property VATDeliveryTermCode() As ICode
        Property VATDeliveryTermCodeString() As String
        Property VATTransportModeCode() As ICode
        Property VATTransportModeCodeString() As String
        Property VATTaxableFlag() As Boolean
        Property AvailableToWebFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' Accounts is read-only, typed IOrderShippingAccounts.
        ''' </summary>
        ReadOnly Property Accounts() As IOrderShippingAccounts
        ''' <summary>
        ''' SimpleDetails, ByWeight, ByPrice and ByFlatRate all return IOrderShippingSimpleDetails,
        ''' but SimpleDetailsBySchedule returns IOrderShippingSchedules, so code handling these
        ''' properties cannot treat all five alike.
        ''' </summary>
        ReadOnly Property SimpleDetails() As IOrderShippingSimpleDetails
        Property CountryCode() As ICode
        Property CountryCodeString() As String
        ReadOnly Property SimpleDetailsByWeight() As IOrderShippingSimpleDetails
        ReadOnly Property SimpleDetailsByPrice() As IOrderShippingSimpleDetails
        ReadOnly Property SimpleDetailsByFlatRate() As IOrderShippingSimpleDetails
        ReadOnly Property SimpleDetailsBySchedule() As IOrderShippingSchedules
        Property InternationalOnly() As Boolean
        ''' <summary>
        ''' FixedShipFeeZeroLineCode is an ICode/String pair like the VAT codes above.
        ''' </summary>
        Property FixedShipFeeZeroLineCode() As ICode
        Property FixedShipFeeZeroLineCodeString() As String
        ''' <summary>
        ''' ResetSimpleDetails takes a calculation code as a String, the same kind of value passed
        ''' to IOrderShippingSimpleDetails.CreateNewDetail, and returns a Boolean.
        ''' </summary>
        Function ResetSimpleDetails(ByVal CalculationCode As String) As Boolean

    End Interface
End Namespace
