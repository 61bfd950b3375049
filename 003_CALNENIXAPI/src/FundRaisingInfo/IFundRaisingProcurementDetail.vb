' Declares the quantity of one procurement held at one location, linking procurement, location and
' event detail by Long ids, with assigned and unassigned quantities as Long. Its history
' collection and the location, procurement and event objects are read-only, as are the location
' and item names beside them.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementDetail
    Inherits CALNENIX.API.Core.IBusinessObject


    Property FundRaisingProcurementDetailId() As Long
    Property FundRaisingProcurementId() As Long
    Property FundRaisingProcurementLocationId() As Long
    Property UnassignedQuantity() As Long
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property Histories() As IFundRaisingProcurementHistories
    ReadOnly Property LocationInfo() As IFundRaisingProcurementLocation
    ReadOnly Property LocationName() As String
    ReadOnly Property ProcurementInfo() As IFundRaisingProcurement
    ReadOnly Property ProcurementItemName() As String
    Property FundRaisingEventDetailId() As Long
    Property AssignedQuantity() As Long
    ReadOnly Property FundRaisingEventInfo() As IFundRaisingEventDetail


End Interface
End Namespace
