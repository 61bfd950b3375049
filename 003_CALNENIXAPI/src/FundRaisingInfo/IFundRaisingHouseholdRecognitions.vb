Namespace FundRaisingInfo
''' <summary>
''' Typed collection of household recognitions. Fill loads by recognition ID only.
''' </summary>
Public Interface IFundRaisingHouseholdRecognitions
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    ''' <summary>
    ''' Shadows hides the base indexer, so only callers typed to this interface receive typed items.
    ''' </summary>
    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingHouseholdRecognition

#End Region

#Region " Methods "

    ''' <summary>
    '''Creates a new instance of the Recognition item.
    ''' </summary>
    ''' <returns>IFundRaisingHouseholdRecognition instance.</returns>
    Shadows Function CreateNew() As IFundRaisingHouseholdRecognition 
    ''' <summary>
    '''Creates and adds a new instance of the Recognition item.
    ''' </summary>
    ''' <returns>IFundRaisingHouseholdRecognition instance.</returns>
    Shadows Function AddNew() As IFundRaisingHouseholdRecognition
    ''' <summary>
    '''Adds an instance of the Recognition item.
    ''' </summary>
    ''' <param name="Item">IFundRaisingHouseholdRecognition instance (required).</param>
    ''' <returns>Zero-based index of the instance added.</returns>
    Shadows Function Add(ByVal Item As IFundRaisingHouseholdRecognition) As Integer
    ''' <summary>
    '''Removes the specified Recognition instance.
    ''' </summary>
    ''' <param name="item">Item to remove (required).</param>
    Shadows Sub Remove(ByVal Item As IFundRaisingHouseholdRecognition)
    ''' <summary>
    '''Loads the Recognition data for a single IFundRaisingHouseholdRecognition instance.
    ''' </summary>
    ''' <param name="FundRaisingHouseholdRecognitionId">specifies the data to load (required).</param>
    Sub Fill(ByVal FundRaisingHouseholdRecognitionId As Long)

#End Region
End Interface
End Namespace
