' Declares the typed collection of IMeetingRoomCost items, with indexing, creation, add and
' remove, and a Fill keyed by facility customer pair, room id, configuration code and
' EffectiveBeginDate.
Namespace MeetingInfo
    Public Interface IMeetingRoomCosts
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IMeetingRoomCost

        Function CreateNew() As IMeetingRoomCost
        Function AddNew() As IMeetingRoomCost
        Function Add(ByVal Item As IMeetingRoomCost) As Integer
        Sub Remove(ByVal Item As IMeetingRoomCost)
        Sub Fill(ByVal FacilityMasterCustomer As String, ByVal FacilitySubCustomer As Integer, ByVal FacilityRoomId As String, ByVal ConfigurationCode As String, ByVal EffectiveBeginDate As Date)

    End Interface
End Namespace
