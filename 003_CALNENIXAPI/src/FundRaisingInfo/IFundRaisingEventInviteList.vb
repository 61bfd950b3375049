' Declares a named invite list and its collection. The list is keyed by AttendanceListName, a
' String, so the collection's Fill takes a name instead of a numeric id. Besides owner and
' creation method, it holds query settings: a query name, a customer field, three ICodeList
' category members, a category value and SQL text.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingEventInviteList
    Inherits IBusinessObject

    Property AttendanceListName() As String
    Property CreationMethodCode() As ICode
    Property CreationMethodCodeString() As String
    Property ListOwner() As String
    Property ListQueryName() As String
    Property QueryCustomerField() As String
    Property Comments() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property AddedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' The three category members are settable ICodeLists, while QueryCategoryValue is a single
    ''' String.
    ''' </summary>
    Property QueryCategoryName() As ICodeList
    Property QueryCategoryField() As ICodeList
    Property QueryCategoryCode() As ICodeList
    Property QueryCategoryValue() As String
    Property ListQuerySql() As String
    ''' <summary>
    ''' RefreshCategoryNameList is a settable Boolean.
    ''' </summary>
    Property RefreshCategoryNameList() As Boolean
End Interface
Public Interface IFundRaisingEventInviteLists
    Inherits IBusinessObjectCollection

    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventInviteList

    Function CreateNew() As IFundRaisingEventInviteList

    Function AddNew() As IFundRaisingEventInviteList

    Overloads Function Add(ByVal Item As IFundRaisingEventInviteList) As Integer

    Overloads Sub Remove(ByVal Item As IFundRaisingEventInviteList)

    Overloads Sub Fill(ByVal AttendanceListName As String)

End Interface

End Namespace
