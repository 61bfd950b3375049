' One emergency contact for a customer. It holds a name, relationship, phone number with a phone
' type code pair, comments and an Integer Priority, plus read-only audit fields. It links back to
' its ICustomer and declares methods to move the contact up or down in priority.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

Namespace CustomerInfo

    Public Interface ICustomerCommunicationEmergencyContact
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

#Region " From tt_a_cust_comm_emergency_contact table"

        Property CustomerCommunicationEmergencyContactId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property Priority() As Integer
        Property PhoneNumber() As String
        Property PhoneTypeCode() As CALNENIX.API.Core.ICode
        Property PhoneTypeCodeString() As String
        Property EmergencyContactName() As String
        Property EmergencyContactRelationship() As String
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

#End Region

        ReadOnly Property CustomerInfo() As ICustomer
        Property PreventRecursion() As Boolean

        ''' <summary>
        ''' ChangePriority is optional; leaving it out passes -1, and MovePriorityDown has the same
        ''' default.
        ''' </summary>
        Sub MovePriorityUp(Optional ByVal ChangePriority As Integer = -1)
        Sub MovePriorityDown(Optional ByVal ChangePriority As Integer = -1)

#End Region

    End Interface

End Namespace
