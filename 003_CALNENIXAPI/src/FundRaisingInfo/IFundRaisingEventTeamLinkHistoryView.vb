Imports CALNENIX.API.Core


Namespace FundRaisingInfo
''' <summary>
''' Every member is read-only except the FiscalYear pair, which is the only state a caller can
''' change.
''' </summary>
Public Interface IFundRaisingEventTeamLinkHistoryView
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Gets the fund raising Event detail ID.
    ''' </summary>
    ReadOnly Property FundRaisingEventDetailId As Long

    ''' <summary>
    ''' Gets the fund raising Event team ID.
    ''' </summary>
    ReadOnly Property FundRaisingEventTeamId As Long

    ''' <summary>
    ''' Gets or sets the team name
    ''' </summary>
    ReadOnly Property TeamName As String

    ''' <summary>
    ''' Gets or sets the team goal amount.
    ''' </summary>
    ReadOnly Property TeamGoalAmount As Decimal

    ''' <summary>
    ''' Gets or sets the team message.
    ''' </summary>
    ReadOnly Property TeamMessage As String

    ''' <summary>
    ''' Link status is exposed both as an ICode and as a String.
    ''' </summary>
    ReadOnly Property LinkedTeamStatusCode As Core.ICode

    ''' <summary>
    ''' String form of LinkedTeamStatusCode.
    ''' </summary>
    ReadOnly Property LinkedTeamStatusCodeString As String
    ''' <summary>
    ''' Gets or sets the LinkedCompanyMasterCustomerId.
    ''' </summary>
    ReadOnly Property LinkedCompanyMasterCustomerId As String

    ''' <summary>
    ''' Gets or sets the LinkedCompanySubCustomerId.
    ''' </summary>
    ReadOnly Property LinkedCompanySubCustomerId As Integer

    ''' <summary>
    ''' Gets or Sets the Event Team Linked Company Name
    ''' </summary>
    ReadOnly Property LinkedCompanyName As String

    ''' <summary>
    ''' Gets or sets the Linked Team Type Code.
    ''' </summary>
    ReadOnly Property LinkedTeamTypeCode As Core.ICode

    ''' <summary>
    ''' Gets or sets the Linked Team Type Code.
    ''' </summary>
    ReadOnly Property LinkedTeamTypeCodeString As String

    ''' <summary>
    ''' Gets or sets the Event name..
    ''' </summary>
    ReadOnly Property EventName As String
    ''' <summary>
    ''' FiscalYear and FiscalYearString are settable, unlike every other member of this view.
    ''' </summary>
    Property FiscalYear As Core.ICode
    Property FiscalYearString As String
#End Region


End Interface
End Namespace
