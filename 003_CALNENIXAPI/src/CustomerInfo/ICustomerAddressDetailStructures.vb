' Typed collection of address-detail structure rows. Its Shadows members hide the base
' IBusinessObjectCollection members of the same name with versions typed to
' ICustomerAddressDetailStructure, and Fill takes a record type and field name.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAddressDetailStructures
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAddressDetailStructure
        Shadows Function CreateNew() As ICustomerAddressDetailStructure
        Shadows Function AddNew() As ICustomerAddressDetailStructure
        Shadows Function Add(Item As ICustomerAddressDetailStructure) As Integer
        Shadows Sub Remove(Item As ICustomerAddressDetailStructure)
        Sub Fill(ByVal RecordType As String, ByVal FieldName As String)
    End Interface

End Namespace
