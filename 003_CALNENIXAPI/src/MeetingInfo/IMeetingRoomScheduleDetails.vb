' Declares the typed collection of IMeetingRoomScheduleDetail items, with integer indexing,
' creation, add and remove.
Namespace MeetingInfo
    Public Interface IMeetingRoomScheduleDetails
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.MeetingInfo.IMeetingRoomScheduleDetail

        Function CreateNew() As CALNENIX.API.MeetingInfo.IMeetingRoomScheduleDetail
        Function AddNew() As CALNENIX.API.MeetingInfo.IMeetingRoomScheduleDetail
        Function Add(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingRoomScheduleDetail) As Integer
        Sub Remove(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingRoomScheduleDetail)
        ''' <summary>
        ''' Fill takes a single MeetingRoomScheduleDetailId, the Long key each detail exposes.
        ''' </summary>
        Sub Fill(ByVal MeetingRoomScheduleDetailId As Long)

    End Interface
End Namespace
