' Typed collection of IProductChooserView with positional lookup, creation, adding and removal;
' Fill takes one ProductId, the same Long id that each item exposes.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductChooserViewList
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductChooserView

    Function CreateNew() As IProductChooserView
    Function AddNew() As IProductChooserView
    Function Add(ByVal Item As IProductChooserView) As Integer

    Sub Remove(ByVal Item As IProductChooserView)

    Sub Fill(ByVal ProductId As Long)


End Interface
End Namespace
