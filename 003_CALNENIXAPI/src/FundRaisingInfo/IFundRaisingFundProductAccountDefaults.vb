Namespace FundRaisingInfo
''' <summary>
''' Typed collection of fund account defaults. Its Fill takes the same three keys that identify a
''' fund, so it loads the defaults for that one fund.
''' </summary>
Public Interface IFundRaisingFundProductAccountDefaults
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    ''' <summary>
    ''' Shadows hides the base indexer, so only callers typed to this interface receive typed items.
    ''' </summary>
    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingFundProductAccountDefault

#End Region

#Region " Methods "

    ''' <summary>
    '''Creates a new instance of the fund account default item.
    ''' </summary>
    ''' <returns>IFundRaisingFundProductDefaultAccount instance.</returns>
    Shadows Function CreateNew() As IFundRaisingFundProductAccountDefault

    ''' <summary>
    '''Creates and adds a new instance of the deafault accounts.
    ''' </summary>
    ''' <returns>IFundRaisingFundProductDefaultAccount instance.</returns>
    Shadows Function AddNew() As IFundRaisingFundProductAccountDefault

    ''' <summary>
    '''Adds an instance of the fund account deafault item.
    ''' </summary>
    ''' <param name="Item">IFundRaisingFundProductDefaultAccount instance (required).</param>
    ''' <returns>Zero-based index of the instance added.</returns>
    Shadows Function Add(ByVal Item As IFundRaisingFundProductAccountDefault) As Integer

    ''' <summary>
    '''Removes the specified fund account default instance.
    ''' </summary>
    ''' <param name="item">Item to remove (required).</param>
    Shadows Sub Remove(ByVal Item As IFundRaisingFundProductAccountDefault)

    ''' <summary>
    '''Loads the fund account default data for a single IFundRaisingFundProductDefaultAccount instance.
    ''' </summary>
    ''' <param name="OrganizationId">specifies the data to load (required).</param>
    ''' <param name="OrganizationUnitId">specifies the data to load (required).</param>
    ''' <param name="Fund">specifies the data to load (required).</param>

    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Fund As String)

#End Region


End Interface
End Namespace
