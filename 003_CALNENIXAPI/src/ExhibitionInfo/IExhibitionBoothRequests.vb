' Declares the collection contract for booth requests. It has a default Integer indexer,
' CreateNew, AddNew, Add, Remove, and a Fill by a Long request identifier.
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionBoothRequests
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IExhibitionBoothRequest
        Function CreateNew() As IExhibitionBoothRequest
        Function AddNew() As IExhibitionBoothRequest
        Function Add(Item As IExhibitionBoothRequest) As Integer
        Sub Remove(Item As IExhibitionBoothRequest)
        Sub Fill(ExhibitionBoothRequestId As Long)
#End Region

    End Interface
End Namespace
