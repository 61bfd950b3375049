' Typed collection contract for ICustomerSalutation items. Fill takes the customer's
' MasterCustomerId and SubCustomerId plus a SalutationTypeCode String, which are the same values
' the item exposes.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerSalutations
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSalutation
        Function CreateNew() As ICustomerSalutation
        Function AddNew() As ICustomerSalutation
        Function Add(ByVal Item As ICustomerSalutation) As Integer
        Sub Remove(ByVal Item As ICustomerSalutation)
        Overloads Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal SalutationTypeCode As String)
    End Interface
End Namespace
