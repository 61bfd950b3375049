' Declares the typed collection contract for IMeetingFacilityRoom items. It extends the core
' business-object collection with integer indexing, creation, add and remove, and a Fill that
' takes a facility master/sub customer pair plus a room id.
Namespace MeetingInfo
    Public Interface IMeetingFacilityRooms
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.MeetingInfo.IMeetingFacilityRoom

        Function CreateNew() As CALNENIX.API.MeetingInfo.IMeetingFacilityRoom
        Function AddNew() As CALNENIX.API.MeetingInfo.IMeetingFacilityRoom
        Function Add(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingFacilityRoom) As Integer
        Sub Remove(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingFacilityRoom)
        Sub Fill(ByVal FacilityMasterCustomer As String, ByVal FacilitySubCustomer As Integer, ByVal FacilityRoomId As String)

    End Interface
End Namespace
