' Typed collection contract for team-link history rows, which IFundRaisingEventTeamLink exposes
' through TeamLinkHistory; its Shadows members replace the base collection's untyped versions, so
' callers get IFundRaisingEventTeamLinkHistoryView directly.
Namespace FundRaisingInfo
Public Interface IFundRaisingEventTeamLinkHistoryViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventTeamLinkHistoryView

#End Region

#Region " Methods "

    Shadows Function CreateNew() As IFundRaisingEventTeamLinkHistoryView

    Shadows Function AddNew() As IFundRaisingEventTeamLinkHistoryView

    Shadows Function Add(ByVal Item As IFundRaisingEventTeamLinkHistoryView) As Integer

    Shadows Sub Remove(ByVal Item As IFundRaisingEventTeamLinkHistoryView)

    ''' <summary>
    ''' Takes the event detail ID first, then the team ID, matching the two ID properties on each
    ''' history row.
    ''' </summary>
    Sub Fill(ByVal FundRaisingEventDetailId As Long, ByVal FundRaisingEventTeamId As Long)

#End Region

End Interface
End Namespace
