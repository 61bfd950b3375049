' Typed collection of IFundRaisingEventTeamLink items, reached through
' IFundRaisingEventTeam.EventTeamLinks; its Shadows members replace the base collection's untyped
' ones.
Namespace FundRaisingInfo
Public Interface IFundRaisingEventTeamLinks
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventTeamLink

#End Region

#Region " Methods "

    Shadows Function CreateNew() As IFundRaisingEventTeamLink

    Shadows Function AddNew() As IFundRaisingEventTeamLink

    Shadows Function Add(ByVal Item As IFundRaisingEventTeamLink) As Integer

    Shadows Sub Remove(ByVal Item As IFundRaisingEventTeamLink)

    ''' <summary>
    ''' Takes the event detail ID first, then the team ID, matching the two ID properties each link
    ''' carries.
    ''' </summary>
    Sub Fill(ByVal FundRaisingEventDetailId As Long, ByVal FundRaisingEventTeamId As Long)

#End Region

End Interface
End Namespace
