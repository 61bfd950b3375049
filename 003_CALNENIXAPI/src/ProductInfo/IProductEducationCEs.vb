' Typed collection of IProductEducationCE; Fill takes the product id and the credit type code as a
' String, which match the item's ProductId and CECreditTypeCodeString.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductEducationCEs
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductEducationCE

    Function CreateNew() As IProductEducationCE
    Function AddNew() As IProductEducationCE
    Function Add(ByVal Item As IProductEducationCE) As Integer

    Sub Remove(ByVal Item As IProductEducationCE)

    Sub Fill(ByVal ProductId As Long, ByVal CECreditTypeCode As String)
End Interface
End Namespace
