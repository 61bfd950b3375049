' Declares the contract for a reference given for a volunteer customer. It is keyed by a Long
' identifier and tied to organization, unit and master/sub customer identifiers. The referenced
' person is carried as their own master/sub identifier pair and as label, phone and email strings.
' A read-only ICustomer member, coded contact method and status, several dates and an assigned
' user complete the record.
Imports System
Imports CALNENIX.API.Core

Namespace CustomerInfo
	Partial Public Interface ICustomerVolunteerReference
        Inherits IBusinessObject

#Region " Properties "
#Region " Primary Keys "
        Property CustomerVolunteerReferenceId As Long 'PK
#End Region

#Region " Foreign Keys "
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
#End Region
#Region " Columns "
        ''' <summary>
        ''' These use the same String/Integer pairing as MasterCustomerId and SubCustomerId, so the
        ''' two pairs can be compared field by field.
        ''' </summary>
        Property ReferenceMasterCustomerId() As String
        Property ReferenceSubCustomerId() As Integer
        Property ReferenceLabelName() As String
        Property ReferencePrimaryPhone() As String
        Property ReferencePrimaryEmailAddress() As String
        Property Comments() As String
        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
#End Region

        ''' <summary>
        ''' This is ReadOnly, so no ICustomer can be assigned through the interface; the settable
        ''' reference identifiers above are the writable side.
        ''' </summary>
        ReadOnly Property ReferenceCustomerInfo() As ICustomer
        Property ReferenceReceivedDate As Date
        Property ReferenceContactDate() As Date
        Property ReferenceStatusDate As Date
        Property ContactMethodCode() As ICode
        Property ContactMethodCodeString() As String
        Property ReferenceStatusCode() As ICode
        Property ReferenceStatusCodeString() As String
        Property AssignedToUserId() As String
        ReadOnly Property AssignedUserInfo() As PersonaSecurityInfo.IPersonaSecurityUser
#End Region

    End Interface
End Namespace
