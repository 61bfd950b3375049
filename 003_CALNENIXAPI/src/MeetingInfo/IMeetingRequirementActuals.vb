' Declares the typed collection of IMeetingRequirementActual items, with indexing, creation, add
' and remove, and a Fill keyed by a single MeetingRequirementActualId rather than by product id.
Namespace MeetingInfo
    Public Interface IMeetingRequirementActuals
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.MeetingInfo.IMeetingRequirementActual

        Function CreateNew() As CALNENIX.API.MeetingInfo.IMeetingRequirementActual
        Function AddNew() As CALNENIX.API.MeetingInfo.IMeetingRequirementActual
        Function Add(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingRequirementActual) As Integer
        Sub Remove(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingRequirementActual)
        Sub Fill(ByVal MeetingRequirementActualId As Long)
    End Interface
End Namespace
