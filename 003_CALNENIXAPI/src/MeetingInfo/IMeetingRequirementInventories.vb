' Declares the typed collection of IMeetingRequirementInventory items, with integer indexing,
' creation, add and remove.
Namespace MeetingInfo
    Public Interface IMeetingRequirementInventories
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.MeetingInfo.IMeetingRequirementInventory

        Function CreateNew() As CALNENIX.API.MeetingInfo.IMeetingRequirementInventory
        Function AddNew() As CALNENIX.API.MeetingInfo.IMeetingRequirementInventory
        Function Add(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingRequirementInventory) As Integer
        Sub Remove(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingRequirementInventory)

        ''' <summary>
        ''' Fill takes a single MeetingRequirementInventoryId, the Long key each item exposes,
        ''' rather than a product id.
        ''' </summary>
        Sub Fill(ByVal MeetingRequirementInventoryId As Long)

    End Interface
End Namespace
