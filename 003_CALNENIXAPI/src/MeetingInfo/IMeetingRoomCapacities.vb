' Declares the typed collection of IMeetingRoomCapacity items, with indexing, creation, add and
' remove, and a Fill keyed by facility customer pair, room id and a configuration code passed as a
' String.
Namespace MeetingInfo
    Public Interface IMeetingRoomCapacities
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IMeetingRoomCapacity

        Function CreateNew() As IMeetingRoomCapacity
        Function AddNew() As IMeetingRoomCapacity
        Function Add(ByVal Item As IMeetingRoomCapacity) As Integer
        Sub Remove(ByVal Item As IMeetingRoomCapacity)
        Sub Fill(ByVal FacilityMasterCustomer As String, ByVal FacilitySubCustomer As Integer, ByVal FacilityRoomId As String, ByVal ConfigurationCode As String)

    End Interface
End Namespace
