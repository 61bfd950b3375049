' Declares the contract for one qualification-activity record of a volunteer customer. The record
' has a Long identifier and hangs under organization, unit and master/sub customer identifiers. It
' carries coded qualification and activity attributes, dates, comments, read-only audit fields and
' an assigned user. It inherits IBusinessObject, so an implementer must satisfy that interface
' too. Each coded attribute appears twice, as an ICode and as a String, so a caller can use either
' form.
Imports System
Imports CALNENIX.API.Core

Namespace CustomerInfo
	Partial Public Interface ICustomerVolunteerQualifActivity
        Inherits IBusinessObject

#Region " Properties "
#Region " Primary Keys "
        Property CustomerVolunteerQualifActivityId As Long 'PK
#End Region

#Region " Foreign Keys "
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property MasterCustomerId As String
        Property SubCustomerId As Integer

#End Region
#Region " Columns "
        Property QualificationTypeCode() As ICode
        Property QualificationTypeCodeString() As String
        Property QualificationTypeSubcode() As ICode
        Property QualificationTypeSubcodeString() As String
        Property QualificationLevelCode() As ICode
        Property QualificationLevelCodeString() As String
        Property QualificationStatusCode() As ICode
        Property QualificationStatusCodeString() As String

        ''' <summary>
        ''' Date is a value type, so these properties cannot hold Nothing; assigning Nothing stores
        ''' the type's default value instead.
        ''' </summary>
        Property EffectiveDate() As Date
        Property EndDate() As Date

        Property Comments() As String
        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ''' <summary>
        ''' In Visual Basic, Date and DateTime name the same .NET type, so these audit values are
        ''' the same kind of value as EffectiveDate and EndDate.
        ''' </summary>
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        Property CreationSourceCode() As ICode
        Property CreationSourceCodeString() As String
        Property QualificationStatusDate() As Date
        Property QualificationActivityCode() As ICode
        Property QualificationActivityCodeString() As String
        Property QualificationActivitySubcode() As ICode
        Property QualificationActivitySubcodeString() As String
        Property QualificationActivityDate() As Date
        Property QualificationActivityDescription() As String
        ''' <summary>
        ''' AssignedToUserId is a settable String, while AssignedUserInfo below is ReadOnly. The
        ''' identifier is therefore the writable side of the assignment.
        ''' </summary>
        Property AssignedToUserId() As String
        ReadOnly Property AssignedUserInfo() As PersonaSecurityInfo.IPersonaSecurityUser
#End Region
#End Region

    End Interface
End Namespace
