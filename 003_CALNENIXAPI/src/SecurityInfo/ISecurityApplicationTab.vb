' Declares application tabs and their collection. A tab is identified by Application and three tab
' levels, which are also the four arguments of Fill. ISecurityApplicationOperation carries these
' same four properties plus Operation.
Imports CALNENIX.API.Core

Namespace SecurityInfo
Public Interface ISecurityApplicationTabs
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityApplicationTab
    Function CreateNew() As ISecurityApplicationTab
    Function AddNew() As ISecurityApplicationTab
    Function Add(Item As ISecurityApplicationTab) As Integer
    Sub Remove(Item As ISecurityApplicationTab)
    Sub Fill(Application As String, TabLevel1 As String, TabLevel2 As String, TabLevel3 As String)

End Interface

Public Interface ISecurityApplicationTab
   Inherits IBusinessObject

    Property Application() As String
    Property TabLevel1() As String
    Property TabLevel2() As String
    Property TabLevel3() As String
    Property Description() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' ContextHelpId is read-write, unlike the audit members declared above it.
    ''' </summary>
    Property ContextHelpId() As String

End Interface

End Namespace
