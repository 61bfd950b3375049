' Contract for a security namespace with an id, a name, a description, a String ActiveFlag,
' read-only audit fields, a Decimal ConcurrencyId and a read-only IRoleBasedSecurityObjects
' collection.
Namespace RoleBasedSecurityInfo
Public Interface IRoleBasedSecurityNamespace
    Inherits CALNENIX.API.Core.IBusinessObject

    Property NamespaceId() As String
    Property NamespaceName() As String
    Property NamespaceDescription() As String
    Property ActiveFlag() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Decimal
    ReadOnly Property Objects() As IRoleBasedSecurityObjects

End Interface
End Namespace
