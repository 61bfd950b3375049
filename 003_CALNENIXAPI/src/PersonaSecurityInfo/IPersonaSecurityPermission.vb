Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the PERMISSION table.
''' </summary>
Public Interface IPersonaSecurityPermission
    Inherits Core.IBusinessObject


    Property ApplicationTypeCode() As CALNENIX.API.Core.ICode

    ''' <summary>
    ''' The application type is exposed both as an ICode and as a string.
    ''' </summary>
    Property ApplicationTypeCodeString() As String

    Property PermissionDescription() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    Property PermissionCode() As String

    ReadOnly Property MemberApplicationPermissions() As IPersonaSecurityApplicationPermissions

    ''' <summary>
    ''' IsObjectStateAdded is read-only, so callers cannot change the object state through this
    ''' contract.
    ''' </summary>
    ReadOnly Property IsObjectStateAdded() As Boolean

End Interface
End Namespace
