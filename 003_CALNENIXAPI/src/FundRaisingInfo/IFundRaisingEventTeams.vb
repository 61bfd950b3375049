Namespace FundRaisingInfo
''' <summary>
''' Typed collection of editable event teams.
''' </summary>
Public Interface IFundRaisingEventTeams
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    ''' <summary>
    ''' Shadows hides the base indexer, so the typed item is returned only when the caller holds
    ''' this interface type.
    ''' </summary>
    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventTeam

#End Region

#Region " Methods "

    ''' <summary>
    '''Creates a new instance of the Event team item.
    ''' </summary>
    ''' <returns>IEventTeam instance.</returns>
    Shadows Function CreateNew() As IFundRaisingEventTeam

    ''' <summary>
    '''Creates and adds a new instance of the Event team item.
    ''' </summary>
    ''' <returns>IEventTeam instance.</returns>
    Shadows Function AddNew() As IFundRaisingEventTeam

    ''' <summary>
    '''Adds an instance of the Event team item.
    ''' </summary>
    ''' <param name="Item">IEventTeam instance (required).</param>
    ''' <returns>Zero-based index of the instance added.</returns>
    Shadows Function Add(ByVal Item As IFundRaisingEventTeam) As Integer

    ''' <summary>
    '''Removes the specified Event team instance.
    ''' </summary>
    ''' <param name="item">Item to remove (required).</param>
    Shadows Sub Remove(ByVal Item As IFundRaisingEventTeam)

    ''' <summary>
    '''Loads the fund raising Event team data for a single IEventTeam instance.
    ''' </summary>
    ''' <param name="FundRaisingEventTeamId">specifies the data to load (required).</param>
    Sub Fill(ByVal FundRaisingEventTeamId As Long)


#End Region

End Interface
End Namespace
