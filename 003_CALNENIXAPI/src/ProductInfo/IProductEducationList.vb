' Typed collection of IProductEducation with positional access, creation, adding and removal; Fill
' takes a single ProductId.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductEducationList
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductEducation

    Function CreateNew() As IProductEducation
    Function AddNew() As IProductEducation
    Function Add(ByVal Item As IProductEducation) As Integer

    Sub Remove(ByVal Item As IProductEducation)

    Sub Fill(ByVal ProductId As Long)
End Interface
End Namespace
