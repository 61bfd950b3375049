' Defines the typed collection of product fundraising settings, with indexed access, creation, add
' and remove, and a Fill that takes one Long product id.
Namespace FundRaisingInfo
Public Interface IFundRaisingProducts
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingProduct
    Function CreateNew() As IFundRaisingProduct
    Function AddNew() As IFundRaisingProduct
    Function Add(ByVal Item As IFundRaisingProduct) As Integer
    Sub Remove(ByVal Item As IFundRaisingProduct)
    Sub Fill(ByVal ProductId As Long)

End Interface
End Namespace
