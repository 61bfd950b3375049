Namespace FundRaisingInfo
''' <summary>
''' Typed collection of funds. Fill needs all three keys, organization, unit and fund, because a
''' fund has no numeric ID.
''' </summary>
Public Interface IFundRaisingFunds
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    ''' <summary>
    ''' Shadows hides the base indexer, so a caller holding the base interface type gets untyped
    ''' items.
    ''' </summary>
    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingFund

#End Region

#Region " Methods "

    ''' <summary>
    '''Creates a new instance of the fund item.
    ''' </summary>
    ''' <returns>IFundRaisingFund instance.</returns>
    Shadows Function CreateNew() As IFundRaisingFund

    ''' <summary>
    '''Creates and adds a new instance of the fund item.
    ''' </summary>
    ''' <returns>IFundRaisingFund instance.</returns>
    Shadows Function AddNew() As IFundRaisingFund

    ''' <summary>
    '''Adds an instance of the fund item.
    ''' </summary>
    ''' <param name="Item">IFundRaisingFund instance (required).</param>
    ''' <returns>Zero-based index of the instance added.</returns>
    Shadows Function Add(ByVal Item As IFundRaisingFund) As Integer

    ''' <summary>
    '''Removes the specified fund  instance.
    ''' </summary>
    ''' <param name="item">Item to remove (required).</param>
    Shadows Sub Remove(ByVal Item As IFundRaisingFund)

    ''' <summary>
    '''Loads the fund data for a single IFundRaisingFund instance.
    ''' </summary>
    ''' <param name="OrganizationId">specifies the data to load (required).</param>
    '''<param name="OrganizationUnitId">specifies the data to load (required).</param>
    '''<param name="Fund">specifies the data to load (required).</param>
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Fund As String)


#End Region

End Interface
End Namespace
