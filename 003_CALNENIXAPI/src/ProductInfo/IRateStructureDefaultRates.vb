' Typed list of default rates, reached from IRateStructure.DefaultRates, with typed Item, create,
' add and remove members and a five-key Fill.
Namespace ProductInfo
''' <summary>
''' Interface for the RateStructureDefaultRate Business Object list.
''' </summary>
Public Interface IRateStructureDefaultRates
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ProductInfo.IRateStructureDefaultRate

    Function CreateNew() As CALNENIX.API.ProductInfo.IRateStructureDefaultRate

    Function AddNew() As CALNENIX.API.ProductInfo.IRateStructureDefaultRate

    Function Add(ByVal Item As CALNENIX.API.ProductInfo.IRateStructureDefaultRate) As Integer

    Shadows Sub Remove(ByVal Item As CALNENIX.API.ProductInfo.IRateStructureDefaultRate)

    ''' <summary>
    ''' All five keys are Strings, matching the item's String twins such as RateStructureString and
    ''' SubsystemString rather than its ICode properties.
    ''' </summary>
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal RateStructure As String, ByVal Subsystem As String, ByVal DefaultRateCode As String)

End Interface
End Namespace
