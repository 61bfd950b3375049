' Declares the collection contract for volunteer references on top of IBusinessObjectCollection.
' It has a default Integer indexer, CreateNew and AddNew, Add returning an Integer, Remove, and a
' Fill that takes one Long identifier.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Partial Public Interface ICustomerVolunteerReferences
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As ICustomerVolunteerReference
        Function CreateNew() As ICustomerVolunteerReference
        Function AddNew() As ICustomerVolunteerReference
        Function Add(Item As ICustomerVolunteerReference) As Integer
        Sub Remove(Item As ICustomerVolunteerReference)
        Sub Fill(CustomerVolunteerReferenceId As Long)
#End Region

    End Interface
End Namespace
