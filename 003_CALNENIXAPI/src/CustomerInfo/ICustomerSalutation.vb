' Describes one salutation for a customer: the salutation text and a default flag, with read-only
' audit values. The item declares no numeric id of its own, and it exposes the same three values
' that ICustomerSalutations.Fill accepts.
Imports CALNENIX.API.Core


Namespace CustomerInfo
    Public Interface ICustomerSalutation
        Inherits IBusinessObject

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property SalutationTypeCode() As ICode
        Property SalutationTypeCodeString() As String
        Property Salutation() As String
        Property DefaultFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

    End Interface
End Namespace
