' Read-only view of order lines tied to a customer's credit card reference, together with its
' typed collection. Every view member is read-only, combining customer, order line and payment
' schedule fields. LineStatusCode is a plain String here rather than an ICode, with LineStatus
' beside it. The list's Fill takes an order number and an Integer line number.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailCreditCardView
        Inherits IBusinessObject


#Region "Properties"

        ReadOnly Property OrganizationId As String
        ReadOnly Property OrganizationUnitId As String
        ReadOnly Property MasterCustomerId As String
        ''' <summary>
        ''' Typed String here, while other contracts in this namespace declare sub customer ids as
        ''' Integer.
        ''' </summary>
        ReadOnly Property SubCustomerId As String
        ReadOnly Property CCReference As String
        ReadOnly Property OrderNumber As String 
        ReadOnly Property OrderLineNumber As Integer 
        ReadOnly Property Subsystem As String 
        ReadOnly Property OrderDate As Date 
        ReadOnly Property Description As String 
        ReadOnly Property LineStatusCode As String 
        ReadOnly Property LineStatus As String
        ReadOnly Property PaymentScheduledFlag As Boolean 
        ReadOnly Property RenewalToCCFlag As Boolean 
        ReadOnly Property NextPaymentDate As Date 
#End Region

    End Interface

        Public Interface IOrderDetailCreditCardViewList
        Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailCreditCardView

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailCreditCardView
        Overloads Function AddNew() As IOrderDetailCreditCardView

        Overloads Function Add(ByVal Item As IOrderDetailCreditCardView) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailCreditCardView)

        Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer)

#End Region

    End Interface
End Namespace
