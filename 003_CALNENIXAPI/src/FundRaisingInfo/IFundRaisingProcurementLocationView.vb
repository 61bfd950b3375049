' Declares a read-only location row that carries only the id and the location, contact and
' subgroup names.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementLocationView
    Inherits CALNENIX.API.Core.IBusinessObject

    ReadOnly Property FundRaisingProcurementLocationId() As Long
    ReadOnly Property LocationName() As String
    ReadOnly Property ContactName() As String
    ReadOnly Property SubgroupName() As String


End Interface
End Namespace
