' Typed collection of IProductComponent; Fill takes a product id and a component product id, the
' two Long ids on each item. CreateComponent instead takes the parent product and product code
' strings and returns a single component.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductComponents
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductComponent
    Function CreateNew() As IProductComponent
    Function AddNew() As IProductComponent
    Function Add(ByVal Item As IProductComponent) As Integer
    Sub Remove(ByVal Item As IProductComponent)
    Sub Fill(ByVal ProductId As Long, ByVal ComponentProductId As Long)
    Function CreateComponent(ByVal ParentProduct As String, ByVal ProductCode As String) As IProductComponent
End Interface
End Namespace
