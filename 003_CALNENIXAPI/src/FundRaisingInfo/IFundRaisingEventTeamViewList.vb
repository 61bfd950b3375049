Namespace FundRaisingInfo
''' <summary>
''' Typed collection of read-only team view rows.
''' </summary>
Public Interface IFundRaisingEventTeamViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    ''' <summary>
    ''' Shadows hides the base indexer, so only callers typed to this interface get
    ''' IFundRaisingEventTeamView items.
    ''' </summary>
    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventTeamView

#End Region

#Region " Methods "

    ''' <summary>
    '''Creates a new instance of the Event team item.
    ''' </summary>
    ''' <returns>IEventTeamView instance.</returns>
    Shadows Function CreateNew() As IFundRaisingEventTeamView

    ''' <summary>
    '''Creates and adds a new instance of the Event team item.
    ''' </summary>
    ''' <returns>IEventTeamView instance.</returns>
    Shadows Function AddNew() As IFundRaisingEventTeamView

    ''' <summary>
    '''Adds an instance of the Event team item.
    ''' </summary>
    ''' <param name="Item">IEventTeamView instance (required).</param>
    ''' <returns>Zero-based index of the instance added.</returns>
    Shadows Function Add(ByVal Item As IFundRaisingEventTeamView) As Integer

    ''' <summary>
    '''Removes the specified Event team instance.
    ''' </summary>
    ''' <param name="item">Item to remove (required).</param>
    Shadows Sub Remove(ByVal Item As IFundRaisingEventTeamView)


    ''' <summary>
    ''' Unlike IFundRaisingEventTeams.Fill, which takes only a team ID, this loads by event detail
    ''' ID and team ID.
    ''' </summary>
    Sub Fill(ByVal FundRaisingEventDetailId As Long, ByVal FundRaisingEventTeamId As Long)

#End Region

End Interface
End Namespace
