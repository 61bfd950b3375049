' Typed collection of IProductClassText; Fill takes subsystem and product class as strings, which
' match the String forms of the item's two codes rather than the ICode forms.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductClassTextList
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductClassText

    Function CreateNew() As IProductClassText
    Function AddNew() As IProductClassText
    Function Add(ByVal Item As IProductClassText) As Integer

    Sub Remove(ByVal Item As IProductClassText)

    Sub Fill(ByVal Subsystem As String, ByVal ProductClassCode As String)
End Interface
End Namespace
