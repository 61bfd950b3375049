' Read-only view of a rejected bank transfer payment. It joins the rejected payment fields with
' the order description, account description, bill-to customer, subsystem and a Collected value,
' plus the attempt details. The typed list's Fill loads by rejected payment id.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailEftRejectedPaymentView
        Inherits IBusinessObject

#Region "Properties"

        ReadOnly Property OrderDetailEftRejectedPymtId As Long
        ReadOnly Property OrderNumber As String
        ReadOnly Property OrderLineNumber As Integer
        ReadOnly Property Description As String
        ReadOnly Property DueDate As DateTime
        ReadOnly Property DueAmount As String
        ReadOnly Property AccountDescription As String
        ReadOnly Property RejectedPymtCollectionAttempts As Integer
        ''' <summary>
        ''' Typed String rather than Boolean.
        ''' </summary>
        ReadOnly Property Collected As String
        ReadOnly Property BillMasterCustomerId As String
        ReadOnly Property BillSubCustomerId As Integer
        ReadOnly Property Subsystem As String
        ''' <summary>
        ''' The same collection type as IOrderDetailEftRejectedPayment.Details, so both expose
        ''' collection attempts in one shape.
        ''' </summary>
        ReadOnly Property OrderDetailRejectedPaymentDetails As IOrderDetailEftRejectedPaymentDetails

#End Region

    End Interface

    Public Interface IOrderDetailEftRejectedPaymentViewList
    Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailEftRejectedPaymentView

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailEftRejectedPaymentView
        Overloads Function AddNew() As IOrderDetailEftRejectedPaymentView

        Overloads Function Add(ByVal Item As IOrderDetailEftRejectedPaymentView) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailEftRejectedPaymentView)

        Overloads Sub Fill(ByVal OrderDetailEftRejectedPymtId As Long)

#End Region

    End Interface
End Namespace
