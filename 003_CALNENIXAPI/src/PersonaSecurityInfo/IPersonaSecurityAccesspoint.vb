' Declares one access point, keyed by a String AccesspointCode, with a description, active and
' data-services flags, and a read-only AdministrativeFlag.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityAccesspoint
        Inherits IBusinessObject

        Property AccesspointDescription() As String
        Property ActiveFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property AccesspointCode() As String
        ''' <summary>
        ''' MemberGroups is typed IPersonaSecurityAccesspointPermissions, so groups appear as
        ''' permission rows rather than as IPersonaSecurityGroup items.
        ''' </summary>
        ReadOnly Property MemberGroups() As IPersonaSecurityAccesspointPermissions
        ReadOnly Property AdministrativeFlag() As Boolean
        Property AvailableToDataServices() As Boolean

        ''' <summary>
        ''' Group assignment works on a GroupId String; the All variants take no argument.
        ''' </summary>
        Sub AssignGroup(ByVal GroupId As String)
        Sub AssignGroupAll()
        Sub UnAssignGroup(ByVal GroupId As String)
        Sub UnAssignGroupAll()
    End Interface
End Namespace
