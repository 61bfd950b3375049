' Declares one transaction on a procurement detail: a transaction code and an adjustment reason,
' each as ICode and string, plus a date, a Long quantity and comments. It is tied to a detail, an
' event master and a location by Long ids. The event master and location objects are read-only.
' TransactionQuantity is Long here but Decimal on IFundRaisingProcurement.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementHistory
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FundRaisingProcurementHistoryId() As Long
    Property ProcurementTransactionCode() As CALNENIX.API.Core.ICode
    Property ProcurementTransactionCodeString() As String
    Property TransactionDate() As Date
    Property TransactionQuantity() As Long
    Property FundRaisingProcurementDetailId() As Long
    Property AdjustmentReasonCode() As CALNENIX.API.Core.ICode
    Property AdjustmentReasonCodeString() As String
    Property Comments() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property FundRaisingEventMasterId() As Long
    Property FundRaisingProcurementLocationId() As Long
    ReadOnly Property FundRaisingFunctionInfo() As IFundRaisingEventMaster
    ReadOnly Property FundRaisingProcurementLocationInfo() As IFundRaisingProcurementLocation

End Interface
End Namespace
