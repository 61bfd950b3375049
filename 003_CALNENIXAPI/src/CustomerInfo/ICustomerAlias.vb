' Holds one alternate search name for a customer, numbered by CustomerAliasSeq and classified by
' an alias code given as both ICode and String. It also exposes get-only audit fields and the
' owning customer as an ICustomer.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAlias
        Inherits IBusinessObject

        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property CustomerAliasSeq As Integer
        Property SearchName As String
        Property AliasCode As ICode
        Property AliasCodeString As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

        ReadOnly Property Customer As ICustomer
    End Interface

End Namespace
