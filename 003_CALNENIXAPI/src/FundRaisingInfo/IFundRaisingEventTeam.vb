''' <summary>
'''Represents a fundraising event team item.
''' </summary>
Namespace FundRaisingInfo
''' <summary>
''' The team record carries no event ID of its own and reaches events only through EventTeamLinks.
''' AddEventToTeam takes an event ID and reports its outcome as a Boolean. The constituent and the
''' chapter are each named by a master customer ID together with a sub customer ID, and both halves
''' are needed to identify one customer. Coded values come in pairs, an ICode property and a String
''' property. Audit fields and ConcurrencyId are read-only through this contract, so callers cannot
''' set them.
''' </summary>
Public Interface IFundRaisingEventTeam
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Gets the fund raising Event team ID.
    ''' </summary>
    Property FundRaisingEventTeamId As Long

    ''' <summary>
    ''' Gets the owner organization ID.
    ''' </summary>
    Property OrganizationId As String

    ''' <summary>
    ''' Gets the owner organization unit ID.
    ''' </summary>
    Property OrganizationUnitId As String

    ''' <summary>
    ''' Gets/Sets the Event team name
    ''' </summary>
    Property TeamName As String

    ''' <summary>
    ''' Gets/Sets the Event team type code.
    ''' </summary>
    Property TeamTypeCode As CALNENIX.API.Core.ICode

    ''' <summary>
    ''' Gets/Sets the Event team type code string.
    ''' </summary>
    Property TeamTypeCodeString As String

    ''' <summary>
    ''' Gets/Sets the constituent master customer Id.
    ''' </summary>
    Property ConstituentMasterCustomerId As String

    ''' <summary>
    ''' Gets/Sets the constituent sub customer Id.
    ''' </summary>
    Property ConstituentSubCustomerId As Integer

    ''' <summary>
    ''' Gets/Sets the linked constituent name.
    ''' </summary>
    Property LinkedConstituentName As String

    ''' <summary>
    ''' Gets/Sets the chapter master customer Id.
    ''' </summary>
    Property ChapterMasterCustomerId As String

    ''' <summary>
    ''' Gets/Sets the chapter sub customer Id.
    ''' </summary>
    Property ChapterSubCustomerId As Integer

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
    ''' Gets the detail of the linked constituent.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
	ReadOnly Property LinkedConstituentInfo As CustomerInfo.ICustomer

    ''' <summary>
    ''' Gets the collection of event team links.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property EventTeamLinks() As IFundRaisingEventTeamLinks

    ''' <summary>
    ''' Gets/Sets the fund raising event Comments.
    ''' </summary>
    Property Comments As String

    ''' <summary>
    ''' Gets/Sets the Active Flag.
    ''' </summary>
    Property ActiveFlag As Boolean

    ''' <summary>
    ''' Gets the collection of fund raising Event team forecast.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property EventTeamForecasts As IFundRaisingEventForecasts

    ''' <summary>
    ''' Gets/Sets the Event team status.
    ''' </summary>
    Property TeamStatusCode As CALNENIX.API.Core.ICode

    ''' <summary>
    ''' Gets/Sets the Event Team status code in string format.
    ''' </summary>
    Property TeamStatusCodeString As String
    ''' <summary>
    ''' Gets/Sets the TeamStatusDate.
    ''' </summary>
    Property TeamStatusDate As Date
	''' <summary>
	''' Gets/Sets the flag that is used to skip the save if teams are being imported during the save process
	''' </summary>
	Property Skipsave As Boolean
#End Region

#Region " Methods "
	''' <summary>
	''' Add event to the team
	''' </summary>
	Function AddEventToTeam(EventID As Long) As Boolean
#End Region

End Interface
End Namespace
