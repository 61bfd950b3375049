' Read-only summary of a membership renewal order line, with order keys, date, quantity, balance
' and currency; every member is a getter.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalsView
	Inherits IBusinessObject

#Region " Properties "
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
	ReadOnly Property OrderNumber() As String
	ReadOnly Property OrderLineNumber() As Decimal
	ReadOnly Property OrderDate() As DateTime
	ReadOnly Property Description() As String
	ReadOnly Property OrderQuantity() As Long
	ReadOnly Property BaseBalanceAmount() As Decimal
    ReadOnly Property Orderkey() As String
    ReadOnly Property Billcustomer() As String
    ReadOnly Property Shipcustomer() As String
    ReadOnly Property PricingCurrencyCode() As String
    ''' <summary>
    ''' QualifiedRateStructures is an untyped ArrayList, as on the order and alternate views, so
    ''' callers must cast its elements.
    ''' </summary>
    ReadOnly Property QualifiedRateStructures() As ArrayList
#End Region

End Interface

End Namespace
