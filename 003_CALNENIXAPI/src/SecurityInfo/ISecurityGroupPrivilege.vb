' Declares the privileges a user group holds on an application operation, and their collection. A
' privilege's keys combine a user group's OrganizationId, OrganizationUnitId and UserGroup with an
' operation's Application, TabLevel1 to TabLevel3 and Operation.
Imports CALNENIX.API.Core

Namespace SecurityInfo

Public Interface ISecurityGroupPrivileges
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityGroupPrivilege
    Function CreateNew() As ISecurityGroupPrivilege
    Function AddNew() As ISecurityGroupPrivilege
    Function Add(Item As ISecurityGroupPrivilege) As Integer
    Sub Remove(Item As ISecurityGroupPrivilege)
    ''' <summary>
    ''' Fill takes the eight key strings in the order the properties are declared, with Operation
    ''' third, ahead of UserGroup and Application. Positional calls must follow this order, not the
    ''' application-first order of ISecurityApplicationOperations.Fill.
    ''' </summary>
    Sub Fill(OrganizationId As String, OrganizationUnitId As String, Operation As String, UserGroup As String, Application As String, TabLevel1 As String, TabLevel2 As String, TabLevel3 As String)

End Interface

Public Interface ISecurityGroupPrivilege
   Inherits IBusinessObject

    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property Operation() As String
    Property UserGroup() As String
    Property Application() As String
    Property TabLevel1() As String
    Property TabLevel2() As String
    Property TabLevel3() As String
    ''' <summary>
    ''' Besides the keys, OperationPrivilege and ContextHelpId are the only values callers can set.
    ''' </summary>
    Property OperationPrivilege() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property ContextHelpId() As String

End Interface
End Namespace
