' Declares the typed collection of IProductRelatedRole items with create, add and remove members.
' Fill takes ProductId and RoleCode, matching the item's properties of the same names.
Imports CALNENIX.API.Core


Namespace ProductInfo

    Public Interface IProductRelatedRoles
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductRelatedRole

        Function CreateNew() As IProductRelatedRole
        Function AddNew() As IProductRelatedRole
        Function Add(ByVal Item As IProductRelatedRole) As Integer
        Sub Remove(ByVal Item As IProductRelatedRole)
        Sub Fill(ByVal ProductId As Long, ByVal RoleCode As String)
    End Interface

End Namespace
