' Typed collection of ICustomerAppearanceView rows with Shadows members for typed access. Fill
' takes master and sub customer id, a product id and a table name.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAppearanceViewList
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAppearanceView
        Shadows Function CreateNew() As ICustomerAppearanceView
        Shadows Function AddNew() As ICustomerAppearanceView
        Shadows Function Add(Item As ICustomerAppearanceView) As Integer
        Shadows Sub Remove(Item As ICustomerAppearanceView)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal ProductId As Long, ByVal TableName As String)
    End Interface

End Namespace
