' Declares the typed list contract for ebiz order balance views, which are read-only balance rows
' for each bill customer.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderBalanceEbizViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderBalanceEbizView
    Function CreateNew() As IOrderBalanceEbizView
    Function AddNew() As IOrderBalanceEbizView
    Function Add(ByVal Item As IOrderBalanceEbizView) As Integer
    Sub Remove(ByVal Item As IOrderBalanceEbizView)


    ''' <summary>
    ''' The master and sub customer identifiers come first, then organization and unit, mirroring
    ''' the view's BillMasterCustomerId and BillSubCustomerId.
    ''' </summary>
    Overloads Sub Fill(ByVal BillMasterCustomerId As string, ByVal BillSubCustomerId As Integer, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
End Interface
End Namespace
