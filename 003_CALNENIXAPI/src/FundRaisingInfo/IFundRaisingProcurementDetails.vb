' Defines the typed collection that both IFundRaisingProcurement.Details and
' IFundRaisingProcurementLocation.Details return, with a Fill taking one Long detail id.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementDetails
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingProcurementDetail
    Function CreateNew() As IFundRaisingProcurementDetail
    Function AddNew() As IFundRaisingProcurementDetail
    Function Add(ByVal Item As IFundRaisingProcurementDetail) As Integer
    Sub Remove(ByVal Item As IFundRaisingProcurementDetail)
    Sub Fill(ByVal FundRaisingProcurementDetailId As Long)

End Interface
End Namespace
