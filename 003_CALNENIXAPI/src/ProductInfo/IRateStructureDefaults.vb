' Typed list of rate-structure defaults, reached from IRateStructure.Defaults, with typed Item,
' create, add and remove members.
Namespace ProductInfo
''' <summary>
''' Interface for the RateStructureDefault Business Object list.
''' </summary>
Public Interface IRateStructureDefaults
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ProductInfo.IRateStructureDefault

    Function CreateNew() As CALNENIX.API.ProductInfo.IRateStructureDefault

    Function AddNew() As CALNENIX.API.ProductInfo.IRateStructureDefault

    Function Add(ByVal Item As CALNENIX.API.ProductInfo.IRateStructureDefault) As Integer

    Shadows Sub Remove(ByVal Item As CALNENIX.API.ProductInfo.IRateStructureDefault)

    ''' <summary>
    ''' Fill takes a single Int64 id, the same type as the item's RateStructureDefaultId.
    ''' </summary>
    Sub Fill(ByVal RateStructureDefaultId As Int64)

End Interface
End Namespace
