' View of one renewal listing line: order keys, bill and ship customers, currency, base and actual
' amounts and order date. Only ActualAmount, CurrencySymbol and CurrencyPrecision are settable.
' OrderMasterInfo links out to OrderInfo.IOrderMasters.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebRenewalListingView
	Inherits IBusinessObject

#Region " Properties "
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property OrderNumber() As String
    ReadOnly Property OrderLineNumber() As Decimal
    ReadOnly Property Description() As String
    ReadOnly Property OrderQuantity() As Long
    ReadOnly Property BaseAmount() As Decimal
    ReadOnly Property BillMasterCustomerID() As String
    ReadOnly Property ShipMasterCustomerID() As String
    ReadOnly Property CurrencyCode() As String
    ReadOnly Property BillSubCustomerID() As Integer
    ReadOnly Property ShipSubCustomerID() As Integer

    Property ActualAmount() As Decimal
    ReadOnly Property OrderDate() As DateTime


    ReadOnly Property OrderMasterInfo() As OrderInfo.IOrderMasters
    ''' <summary>
    ''' CurrencyPrecision is a String, so using it as a digit count needs a parse.
    ''' </summary>
    Property CurrencySymbol() As String
    Property CurrencyPrecision() As String
    ReadOnly Property Subsystem() As String
    ReadOnly Property ProductId() As Long
#End Region

End Interface

End Namespace
