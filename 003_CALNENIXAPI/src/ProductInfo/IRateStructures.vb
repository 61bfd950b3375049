' Typed list of rate structures with typed Item, create, add and remove members and a Fill by
' three String keys.
Namespace ProductInfo
''' <summary>
''' Interface for the RateStructure Business Object list.
''' </summary>
Public Interface IRateStructures
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ProductInfo.IRateStructure

    Function CreateNew() As CALNENIX.API.ProductInfo.IRateStructure

    Function AddNew() As CALNENIX.API.ProductInfo.IRateStructure

    Function Add(ByVal Item As CALNENIX.API.ProductInfo.IRateStructure) As Integer

    Shadows Sub Remove(ByVal Item As CALNENIX.API.ProductInfo.IRateStructure)

    ''' <summary>
    ''' The keys match IRateStructure's OrganizationId, OrganizationUnitId and String RateStructure
    ''' properties.
    ''' </summary>
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal RateStructure As String)

End Interface
End Namespace
