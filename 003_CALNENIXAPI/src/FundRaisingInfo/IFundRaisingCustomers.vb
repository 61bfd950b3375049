' Declares the collection contract for fundraising customer records, filled by organization id,
' organization unit id, master customer id and sub-customer number together.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingCustomers
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingCustomer
        Function CreateNew() As IFundRaisingCustomer
        Function AddNew() As IFundRaisingCustomer
        Function Add(Item As IFundRaisingCustomer) As Integer
        Sub Remove(Item As IFundRaisingCustomer)
        Sub Fill(OrganizationId As String, OrganizationUnitId As String, MasterCustomerId As String,
                 SubCustomerId As Integer)
    End Interface
End Namespace
