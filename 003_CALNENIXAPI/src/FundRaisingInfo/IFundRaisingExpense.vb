Imports System.Collections.Generic

Namespace FundRaisingInfo
''' <summary>
''' Expense records are keyed by FundRaisingExpenseId. The expense class is held as an ICode and
''' also as a String.
''' </summary>
Public Interface IFundRaisingExpense
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Gets the Expense ID.
    ''' </summary>
    Property FundRaisingExpenseId As Long

    ''' <summary>
    ''' Gets the owner organization ID.
    ''' </summary>
    Property OrganizationId As String

    ''' <summary>
    ''' Gets the owner organization unit ID.
    ''' </summary>
    Property OrganizationUnitId As String

    ''' <summary>
    ''' Gets or sets the expense date
    ''' </summary>
    Property ExpenseDate As DateTime

    ''' <summary>
    ''' Gets or sets the expense class code.
    ''' </summary>
    ''' <remarks>Possible values are:
    ''' <list type="bullet">
    '''<item>EFR	Fund raising</item>
    '''<item>EG       	General</item>
    '''</list>
    ''' </remarks>
    Property ExpenseClassCode As Core.ICode

    ''' <summary>
    ''' Gets or sets the expense class code as a string.
    ''' </summary>
    Property ExpenseClassCodeString As String

    ''' <summary>
    ''' Gets or sets the expense Class description.
    ''' </summary>
    Property Description As String


    ''' <summary>
    ''' Gets or sets the expense amount.
    ''' </summary>
    Property ExpenseAmount As Decimal

    ''' <summary>
    ''' Gets or sets the expense reference.
    ''' </summary> 
    Property ExpenseReference As String

    ''' <summary>
    ''' Campaign, Fund and Appeal hold plain String keys. The matching detail objects are exposed
    ''' read-only through CampaignInfo, FundInfo and AppealInfo.
    ''' </summary>
    Property Campaign As String

    ''' <summary>
    ''' Fund key held as a String; see FundInfo for the detail.
    ''' </summary>
    Property Fund As String

    ''' <summary>
    ''' Appeal key held as a String; see AppealInfo for the detail.
    ''' </summary>
    Property Appeal As String

    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who added this record.
    ''' </summary>
    ReadOnly Property AddedBy As String


    ''' <summary>
    ''' Gets or sets the timestamp for when this record was added.
    ''' </summary>
    ReadOnly Property AddedOn As DateTime

    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who most recently changed this
    ''' record.
    ''' </summary>
    ReadOnly Property ChangedBy As String

    ''' <summary>
    ''' Gets or sets the timestamp for when this record was most recently changed.
    ''' </summary>
    ReadOnly Property ChangedOn As DateTime

    ''' <summary>
    ''' Gets or sets the value used to determine if the object on the client is out-of-date with
    ''' persisted data.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long

    ''' <summary>
    ''' Gets the detail of the Expense fund.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property FundInfo As IFundRaisingFund


    ''' <summary>
    ''' Gets the detail of the Expense appeal.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property AppealInfo As IFundRaisingAppeal


    ''' <summary>
    ''' Gets the detail of the Expense Campaign.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property CampaignInfo As IFundRaisingCampaign

#End Region

End Interface
End Namespace
