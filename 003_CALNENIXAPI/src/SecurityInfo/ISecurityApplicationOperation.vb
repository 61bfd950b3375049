' Declares operations within an application, and their collection. An operation is named by
' Application, three tab levels and Operation, which are the same five values the collection's
' Fill takes. Each operation exposes its group privileges as a read-only ISecurityGroupPrivileges
' collection, the same type a user group returns.
Imports CALNENIX.API.Core

Namespace SecurityInfo

Public Interface ISecurityApplicationOperations
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityApplicationOperation
    Function CreateNew() As ISecurityApplicationOperation
    Function AddNew() As ISecurityApplicationOperation
    Function Add(Item As ISecurityApplicationOperation) As Integer
    Sub Remove(Item As ISecurityApplicationOperation)
    ''' <summary>
    ''' The three tab levels come in order between Application and Operation, matching the element
    ''' properties with the same names.
    ''' </summary>
    Sub Fill(Application As String, TabLevel1 As String, TabLevel2 As String, TabLevel3 As String, Operation As String)

End Interface

Public Interface ISecurityApplicationOperation
   Inherits IBusinessObject

    Property Application() As String
    Property TabLevel1() As String
    Property TabLevel2() As String
    Property TabLevel3() As String
    Property Operation() As String
    Property OperationDescription() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property GroupPrivileges() As ISecurityGroupPrivileges

End Interface

End Namespace
