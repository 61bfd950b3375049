' Defines the typed list of location view rows, with indexed access, creation, add and remove, and
' a Fill that takes one Long location id, as the full location collection does.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementLocationViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingProcurementLocationView
    Function CreateNew() As IFundRaisingProcurementLocationView
    Function AddNew() As IFundRaisingProcurementLocationView
    Function Add(ByVal Item As IFundRaisingProcurementLocationView) As Integer
    Sub Remove(ByVal Item As IFundRaisingProcurementLocationView)
    Sub Fill(ByVal FundRaisingProcurementLocationId As Long)


End Interface
End Namespace
