Namespace FundRaisingInfo
''' <summary>
''' Typed collection of household credits. Fill loads by credit ID only.
''' </summary>
Public Interface IFundRaisingHouseholdCredits
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    ''' <summary>
    ''' Shadows hides the base indexer, so a caller typed to the base interface gets untyped items.
    ''' </summary>
    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingHouseholdCredit

#End Region

#Region " Methods "

    ''' <summary>
    '''Creates a new instance of the credit item.
    ''' </summary>
    ''' <returns>IFundRaisingHouseholdCredit instance.</returns>
    Shadows Function CreateNew() As IFundRaisingHouseholdCredit
    ''' <summary>
    '''Creates and adds a new instance of the credit item.
    ''' </summary>
    ''' <returns>IFundRaisingHouseholdCredit instance.</returns>
    Shadows Function AddNew() As IFundRaisingHouseholdCredit
    ''' <summary>
    '''Adds an instance of the credit item.
    ''' </summary>
    ''' <param name="Item">IFundRaisingHouseholdCredit instance (required).</param>
    ''' <returns>Zero-based index of the instance added.</returns>
    Shadows Function Add(ByVal Item As IFundRaisingHouseholdCredit) As Integer
    ''' <summary>
    '''Removes the specified credit instance.
    ''' </summary>
    ''' <param name="item">Item to remove (required).</param>
    Shadows Sub Remove(ByVal Item As IFundRaisingHouseholdCredit)
    ''' <summary>
    '''Loads the credit data for a single IFundRaisingHousehold instance.
    ''' </summary>
    ''' <param name="FundRaisingHouseholdCreditId">specifies the data to load (required).</param>
    Sub Fill(ByVal FundRaisingHouseholdCreditId As Long)

#End Region
End Interface
End Namespace
