' Declares the indexed collection of product view records. Fill takes the product id as a String,
' matching the String ProductId on IMembershipProductView.
Namespace MembershipInfo
Partial Public Interface IMembershipProductViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipProductView
    Function CreateNew() As IMembershipProductView
    Function AddNew() As IMembershipProductView
    Function Add(ByVal Item As IMembershipProductView) As Integer
    Sub Remove(ByVal Item As IMembershipProductView)
    Sub Fill(ByVal ProductId As String)

End Interface
End Namespace
