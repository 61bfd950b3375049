' Typed collection of IFundRaisingEventTeamLinkView rows, whose Shadows members hide the base
' collection's untyped ones. It adds event-level operations that take event and team IDs as
' arguments rather than acting on a row of the list.
Namespace FundRaisingInfo
Public Interface IFundRaisingEventTeamLinkViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventTeamLinkView

#End Region

#Region " Methods "

    Shadows Function CreateNew() As IFundRaisingEventTeamLinkView

    Shadows Function AddNew() As IFundRaisingEventTeamLinkView

    Shadows Function Add(ByVal Item As IFundRaisingEventTeamLinkView) As Integer

    Shadows Sub Remove(ByVal Item As IFundRaisingEventTeamLinkView)

    Sub Fill(ByVal EventId As Long, ByVal TeamId As Long)

    Function AddSelectedTeamtoWalk(ByVal CopyFromEventDetailID As Long, ByVal CopytoEventDetailID As Long, ByVal TeamIds As String) As Boolean

    ''' <summary>
    ''' Both checks take an event ID and a team ID and return only a Boolean.
    ''' </summary>
    Function IsTeamAlreadyImported(ByVal CopytoEventID As Long, ByVal TeamID As Long) As Boolean

    Function IsMoneyRaised(ByVal EventID As Long, ByVal TeamID As Long) As Boolean

#End Region

End Interface
End Namespace
