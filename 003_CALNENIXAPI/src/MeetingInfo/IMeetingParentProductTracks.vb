' Declares the typed collection of IMeetingParentProductTrack items, with integer indexing,
' creation, add and remove.
Namespace MeetingInfo
    Public Interface IMeetingParentProductTracks
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.MeetingInfo.IMeetingParentProductTrack

        Function CreateNew() As CALNENIX.API.MeetingInfo.IMeetingParentProductTrack
        Function AddNew() As CALNENIX.API.MeetingInfo.IMeetingParentProductTrack
        Function Add(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingParentProductTrack) As Integer
        Sub Remove(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingParentProductTrack)
        ''' <summary>
        ''' Fill is keyed by a product id and a session track code passed as a plain String, which
        ''' matches the string form of SessionTrackCode on each item.
        ''' </summary>
        Sub Fill(ByVal ProductId As Long, ByVal SessionTrackCode As String)


    End Interface
End Namespace
