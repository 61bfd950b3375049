Namespace ProductInfo
''' <summary>
''' Interface for the Product Web Controls Business Object list.
''' </summary>
Public Interface IProductWebControls
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductWebControl

    Function CreateNew() As IProductWebControl

    Function AddNew() As IProductWebControl

    Function Add(ByVal Item As IProductWebControl) As Integer

    Shadows Sub Remove(ByVal Item As IProductWebControl)

    ''' <summary>
    ''' Fill is keyed by product id, the same Int64 type as ProductId on each item.
    ''' </summary>
    Sub Fill(ByVal ProductId As Int64)
End Interface
End Namespace
