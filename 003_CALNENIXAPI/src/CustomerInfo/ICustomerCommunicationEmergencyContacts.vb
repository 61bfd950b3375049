' Typed collection of ICustomerCommunicationEmergencyContact, filled by a Long contact id. It adds
' an IsRecordsExist Boolean that callers can both read and write.
Namespace CustomerInfo

    Public Interface ICustomerCommunicationEmergencyContacts
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCommunicationEmergencyContact

        Function CreateNew() As ICustomerCommunicationEmergencyContact
        Overloads Function AddNew() As ICustomerCommunicationEmergencyContact

        Overloads Function Add(ByVal Item As ICustomerCommunicationEmergencyContact) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCommunicationEmergencyContact)

        Overloads Sub Fill(ByVal CustomerCommunicationEmergencyContactId As Long)

        Property IsRecordsExist() As Boolean

    End Interface

End Namespace
