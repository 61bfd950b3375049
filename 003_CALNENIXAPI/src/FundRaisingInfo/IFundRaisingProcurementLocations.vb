' Defines the typed collection of procurement locations, with indexed access, creation, add and
' remove, and a Fill that takes a single Long location id.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementLocations
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingProcurementLocation
    Function CreateNew() As IFundRaisingProcurementLocation
    Function AddNew() As IFundRaisingProcurementLocation
    Function Add(ByVal Item As IFundRaisingProcurementLocation) As Integer
    Sub Remove(ByVal Item As IFundRaisingProcurementLocation)
    Sub Fill(ByVal FundRaisingProcurementLocationId As Long)

End Interface
End Namespace
