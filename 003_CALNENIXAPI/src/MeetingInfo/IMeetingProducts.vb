' Declares the typed collection of IMeetingProduct items, with integer indexing, creation, add and
' remove, and a Fill keyed by a single product id.
Namespace MeetingInfo
    Public Interface IMeetingProducts
        Inherits Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.MeetingInfo.IMeetingProduct

        Function CreateNew() As CALNENIX.API.MeetingInfo.IMeetingProduct
        Function AddNew() As CALNENIX.API.MeetingInfo.IMeetingProduct
        Function Add(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingProduct) As Integer
        Sub Remove(ByVal Item As CALNENIX.API.MeetingInfo.IMeetingProduct)
        Sub Fill(ByVal ProductId As Long)

        ''' <summary>
        ''' GetRegistrants returns an ADO.NET DataSet rather than typed objects. It is selected by
        ''' product id and a line status String, with ShowBadges as a Boolean switch.
        ''' </summary>
        Function GetRegistrants(ByVal ProductId As Long, ByVal LineStatus As String, ByVal ShowBadges As Boolean) As DataSet

    End Interface
End Namespace
