' Typed collection of ICustomerAlias items with Shadows members for typed access. Fill takes
' master and sub customer id and the alias sequence number.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAliases
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAlias
        Shadows Function CreateNew() As ICustomerAlias
        Shadows Function AddNew() As ICustomerAlias
        Shadows Function Add(Item As ICustomerAlias) As Integer
        Shadows Sub Remove(Item As ICustomerAlias)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CustomerAliasSeq As Integer)
    End Interface

End Namespace
