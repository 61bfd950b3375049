' Defines the typed collection of history entries returned by a detail's Histories and a
' location's Transactions. It has indexed access, creation, add and remove and a Fill taking one
' Long id.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementHistories
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingProcurementHistory
    Function CreateNew() As IFundRaisingProcurementHistory
    Function AddNew() As IFundRaisingProcurementHistory
    Function Add(ByVal Item As IFundRaisingProcurementHistory) As Integer
    Sub Remove(ByVal Item As IFundRaisingProcurementHistory)
    Sub Fill(ByVal FundRaisingProcurementHistoryId As Long)

End Interface
End Namespace
