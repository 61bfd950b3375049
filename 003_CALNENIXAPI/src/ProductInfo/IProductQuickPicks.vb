' Declares the typed collection of IProductQuickPick entries. Fill's four parameters mirror the
' entry's OrganizationId, OrganizationUnitId, ProductId and UserId properties.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductQuickPicks
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductQuickPick

      Function CreateNew() As IProductQuickPick
      Function AddNew() As IProductQuickPick
      Function Add(ByVal Item As IProductQuickPick) As Integer
      Sub Remove(ByVal Item As IProductQuickPick)
      Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ProductId As Long, ByVal UserId As String)

   End Interface

End Namespace
