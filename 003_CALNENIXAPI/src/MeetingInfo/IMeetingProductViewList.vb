' Declares the typed collection of IMeetingProductView items, with integer indexing, creation, add
' and remove. Unlike the other collections here, it declares no Fill method.
Namespace MeetingInfo
    Public Interface IMeetingProductViewList
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.MeetingInfo.IMeetingProductView

        Function CreateNew() As CALNENIX.API.MeetingInfo.IMeetingProductView
        Function AddNew() As CALNENIX.API.MeetingInfo.IMeetingProductView
        Function Add(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingProductView) As Integer
        Sub Remove(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingProductView)

    End Interface
End Namespace
