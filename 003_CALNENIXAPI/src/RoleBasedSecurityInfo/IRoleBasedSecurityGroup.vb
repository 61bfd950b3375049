' Contract for a security group with an id, a name, a description, read-only audit fields, a
' Decimal ConcurrencyId and a read-only member collection.
Namespace RoleBasedSecurityInfo
Public Interface IRoleBasedSecurityGroup
    Inherits CALNENIX.API.Core.IBusinessObject

    Property GroupId() As String
    Property GroupName() As String
    Property GroupDescription() As String
    ''' <summary>
    ''' ActiveFlag is a String here, not a Boolean as on the reporting types.
    ''' </summary>
    Property ActiveFlag() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Decimal
    ReadOnly Property Members() As IRoleBasedSecurityGroupMembers

End Interface
End Namespace
