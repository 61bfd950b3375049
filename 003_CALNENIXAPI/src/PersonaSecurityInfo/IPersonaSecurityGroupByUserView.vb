' Declares a read-only row pairing a user with a group. It carries the group's name, description,
' ActiveFlag, organization keys and Boolean tool flags.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityGroupByUserView
        Inherits IBusinessObject

        ReadOnly Property UserId() As String
        ReadOnly Property GroupId() As String
        ReadOnly Property GroupName() As String
        ReadOnly Property GroupDescription() As String
        ReadOnly Property ActiveFlag() As Boolean
        ''' <summary>
        ''' The flag names differ from IPersonaSecurityGroup's: UseDbDesignerFlag sits where the
        ''' group has CanUseDatabaseDesigner, UseToolbarDesignerFlag has no group counterpart, and
        ''' the group's unified search and web services rights have no flag here.
        ''' </summary>
        ReadOnly Property UseApplicationDesignerFlag() As Boolean
        ReadOnly Property UseDbDesignerFlag() As Boolean
        ReadOnly Property UseToolbarDesignerFlag() As Boolean
        ReadOnly Property PublishScreensFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property UseDebugToolsFlag() As Boolean
        ReadOnly Property UseStyleDesignerFlag() As Boolean
        ReadOnly Property UseWebDesignerFlag() As Boolean

    End Interface
End Namespace
