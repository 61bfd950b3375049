' Typed collection of IProductMobileControl; Fill takes a single ProductId, the Long id that each
' item exposes.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductMobileControls
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductMobileControl

    Function CreateNew() As IProductMobileControl
    Function AddNew() As IProductMobileControl
    Function Add(ByVal Item As IProductMobileControl) As Integer

    Sub Remove(ByVal Item As IProductMobileControl)

    Sub Fill(ByVal ProductId As Long)

End Interface
End Namespace
