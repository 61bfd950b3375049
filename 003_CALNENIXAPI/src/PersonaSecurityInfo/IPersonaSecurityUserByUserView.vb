' Declares a flat read-only row describing a user. It adds last login and logout times, password
' change status and the user's organization and unit to the profile fields. Every member is
' ReadOnly, unlike the editable user contract, so a row cannot be changed through it.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the USER table.
''' </summary>
Public Interface IPersonaSecurityUserByUserView
    Inherits Core.IBusinessObject


    ReadOnly Property UserId() As String

    ReadOnly Property UserName() As String

    ReadOnly Property Description() As String

    ReadOnly Property ActiveFlag() As Boolean

    ReadOnly Property LastLoginDatetime() As Date

    ReadOnly Property LastLogoutDatetime() As Date

    ReadOnly Property SegmentControlFlag() As Boolean

    ''' <summary>
    ''' LanguageCode is a plain String here, whereas the editable user contract types it as an ICode
    ''' with a separate string form.
    ''' </summary>
    ReadOnly Property LanguageCode() As String

    ReadOnly Property SuperUserFlag() As Boolean

    ReadOnly Property BroadcastUserId() As String

    ReadOnly Property BroadcastPassword() As String

    ReadOnly Property EmailAddress() As String

    ReadOnly Property ReplyToEmailAddress() As String


    ReadOnly Property FaxEmailAddress() As String
    ReadOnly Property FaxName() As String
    ReadOnly Property PasswordChangeReqFlag() As Boolean

    ReadOnly Property LastPasswordChangeDate() As Date

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    ''' <summary>
    ''' Organization and unit are each given both as an ICode and as a string, and neither form is
    ''' writable.
    ''' </summary>
    ReadOnly Property OrganizationUnitId() As Core.ICode

    ReadOnly Property OrganizationUnitIdString() As String


    ReadOnly Property OrganizationId() As Core.ICode

    ReadOnly Property OrganizationIdString() As String

    ReadOnly Property NetworkId As String
End Interface
End Namespace
