' Declares a pair of customer keys, a customer and its possible duplicate, each as a String master
' id and an Integer sub id. It also has read-only audit fields and the duplicate customer as an
' ICustomer.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPotentialOneclickDuplicate
        Inherits IBusinessObject

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property DuplicateMasterCustomerId() As String
        Property DuplicateSubCustomerId() As Integer
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property PotentialDuplicateCustomerInfo() As ICustomer

    End Interface
End Namespace
