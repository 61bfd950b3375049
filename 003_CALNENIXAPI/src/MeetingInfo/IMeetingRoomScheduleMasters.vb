' Declares the typed collection contract for meeting room schedule master objects. It extends the
' core business object collection with a load-by-id Fill, two settable lookup tables and a Boolean
' room-conflict check.
Namespace MeetingInfo

  Public Interface IMeetingRoomScheduleMasters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMeetingRoomScheduleMaster
    Function CreateNew() As IMeetingRoomScheduleMaster
    Function AddNew() As IMeetingRoomScheduleMaster
    Function Add(ByVal Item As IMeetingRoomScheduleMaster) As Integer
    Sub Remove(ByVal Item As IMeetingRoomScheduleMaster)
    Sub Fill(ByVal MeetingRoomScheduleMasterId As Long)
    Property RoomReservationDescriptionList() As Hashtable
    Property ProductInfoList() As DataTable
    Function ValidateRoomConflicts() As Boolean
  End Interface

End Namespace
