' Declares the typed collection of IMeetingProductLocation items, with integer indexing, creation,
' add and remove, and a Fill keyed by product id and facility customer pair.
Namespace MeetingInfo
    Public Interface IMeetingProductLocations
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.MeetingInfo.IMeetingProductLocation

        Function CreateNew() As CALNENIX.API.MeetingInfo.IMeetingProductLocation
        Function AddNew() As CALNENIX.API.MeetingInfo.IMeetingProductLocation
        Function Add(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingProductLocation) As Integer
        Sub Remove(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingProductLocation)
        Sub Fill(ByVal ProductId As Long,
                 ByVal MasterCustomerId As String,
                 ByVal SubCustomerId As Integer)

        ''' <summary>
        ''' DeleteLocation takes the same product id and customer pair as Fill and returns a
        ''' Boolean.
        ''' </summary>
        Function DeleteLocation(ByVal ProductId As Long, ByVal FacilityCustomerId As String, ByVal FacilitySubCustomerId As Integer) As Boolean

        ''' <summary>
        ''' ClearAllSchedules and HaveSchedulesExist are both keyed only by product id and both
        ''' return a Boolean.
        ''' </summary>
        Function ClearAllSchedules(ByVal ProductId As Long) As Boolean
        Function HaveSchedulesExist(ByVal ProductId As Long) As Boolean


    End Interface
End Namespace
