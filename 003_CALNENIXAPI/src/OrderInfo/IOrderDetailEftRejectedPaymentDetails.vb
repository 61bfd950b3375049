' Contract for one collection attempt against a rejected payment, together with its typed
' collection. Each attempt points back to its parent through OrderDetailEftRejectedPymtId. It
' records the attempt date, an ACH return code in ICode and String forms, and a reporting job id.
' The collection's Fill takes the attempt's own id.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailEftRejectedPaymentDetail
        Inherits IBusinessObject

#Region "Properties"

        Property OrderDetailEftRejectedPymtDetailId As Long
        Property OrderDetailEftRejectedPymtId As Long
        Property CollectionAttemptDate As Date
        Property AchReturnCode As CALNENIX.API.Core.ICode
        Property AchReturnCodeString As String
        Property EFT681ReportingJobId As Long 

        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime

        ''' <summary>
        ''' A String here, as on the parent rejected payment, unlike the Long used by most other
        ''' contracts in this namespace.
        ''' </summary>
        Overloads ReadOnly Property ConcurrencyId As String

#End Region

    End Interface

    Public Interface IOrderDetailEftRejectedPaymentDetails
    Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailEftRejectedPaymentDetail

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailEftRejectedPaymentDetail
        Overloads Function AddNew() As IOrderDetailEftRejectedPaymentDetail

        Overloads Function Add(ByVal Item As IOrderDetailEftRejectedPaymentDetail) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailEftRejectedPaymentDetail)

        Overloads Sub Fill(ByVal OrderDetailEftRejectedPymtDetailId As Long)

#End Region

    End Interface

End Namespace
