Namespace FundRaisingInfo
''' <summary>
''' Typed collection of generic product maps.
''' </summary>
Public Interface IFundRaisingGenericProductMaps
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    ''' <summary>
    ''' Shadows hides the base indexer.
    ''' </summary>
    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingGenericProductMap

#End Region

#Region " Methods "

    '''<summary>
    ''' Creates a new list of Generic product map.
    ''' </summary>
    Shadows Function CreateNew() As IFundRaisingGenericProductMap
    '''<summary>
    ''' Add a new list of Generic product map.
    ''' </summary>
    Shadows Function AddNew() As IFundRaisingGenericProductMap
    '''<summary>
    ''' Add a item of Generic product map.
    ''' </summary>
    Shadows Function Add(ByVal Item As IFundRaisingGenericProductMap) As Integer
    '''<summary>
    ''' Remove a item of Generic product map.
    ''' </summary>
    Shadows Sub Remove(ByVal Item As IFundRaisingGenericProductMap)
    '''<summary>
    ''' Filling the data into the list.
    ''' </summary>
    Sub Fill(ByVal FundRaisingGenericProductMapId As Long, OrganizationId As String,
                         OrganizationUnitId As String, ProductId As Long)


#End Region

End Interface
End Namespace
