Namespace FundRaisingInfo
''' <summary>
''' Read-only view that pairs a team with an event detail ID and a linked company master and sub
''' customer ID.
''' </summary>
Public Interface IFundRaisingEventTeamView
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Gets the fund raising Event team ID.
    ''' </summary>
    ReadOnly Property FundRaisingEventTeamId As Long

    ''' <summary>
    ''' Gets the Event team name
    ''' </summary>
    ReadOnly Property TeamName As String

    ''' <summary>
    ''' Gets the Event team type code.
    ''' </summary>
    ReadOnly Property TeamTypeCode As CALNENIX.API.Core.ICode

    ''' <summary>
    ''' Gets the Event team type code string.
    ''' </summary>
    ReadOnly Property TeamTypeCodeString As String

    ''' <summary>
    ''' Gets or Sets the Event Master Linked Company Master Customer ID.
    ''' </summary>
    ReadOnly Property LinkedCompanyMasterCustomerId As String

    ''' <summary>
    ''' Gets or Sets the Event Master Linked Company Sub Customer ID.
    ''' </summary>
    ReadOnly Property LinkedCompanySubCustomerId As Integer

    ''' <summary>
    ''' Gets or Sets the Event Master Linked Company Name
    ''' </summary>
    ReadOnly Property LinkedCompanyName As String

    ''' <summary>
    ''' Gets the fund raising Event detail ID.
    ''' </summary>
    ReadOnly Property FundRaisingEventDetailId As Long

#End Region

End Interface
End Namespace
