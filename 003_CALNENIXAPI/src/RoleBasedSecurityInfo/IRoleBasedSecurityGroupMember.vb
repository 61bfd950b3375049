' Contract for one user's membership in a group, identified by its own UniqueId, with read-only
' audit fields, a Decimal ConcurrencyId and the member's object permissions.
Namespace RoleBasedSecurityInfo
Public Interface IRoleBasedSecurityGroupMember
    Inherits CALNENIX.API.Core.IBusinessObject

    Property UniqueId() As String
    Property GroupId() As String
    Property UserId() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Decimal
    ReadOnly Property ObjectPermissions() As IRoleBasedSecurityObjectPermissions

End Interface
End Namespace
