' Declares a default mapping record that pairs a combination of organization scope, search group,
' function type, event type and map category, subcategory and type codes with a product, plus a
' collection contract filled by map id. The product is given three ways, as ProductId,
' ParentProduct and ProductCode, and the product object comes back read-only through
' DefaultProduct.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventDefaultMap
        Inherits IBusinessObject

        Property FundRaisingEventDefaultMapId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property PrimarySearchGroup As String
        Property FunctionTypeCode As ICode
        Property FunctionTypeCodeString As String
        Property EventTypeCode As ICode
        Property EventTypeCodeString As String
        Property MapCategoryCode As ICode
        Property MapCategoryCodeString As String
        Property MapCategorySubcode As ICode
        Property MapCategorySubcodeString As String
        Property MapTypeCode As ICode
        Property MapTypeCodeString As String
        Property MapDescription As String
        ''' <summary>
        ''' Subsystem follows the same ICode plus string pattern as the other codes despite lacking
        ''' the Code suffix.
        ''' </summary>
        Property Subsystem As ICode
        Property SubsystemString As String
        ''' <summary>
        ''' ProductId, ParentProduct and ProductCode are separate setters; the interface does not
        ''' tie them to each other or to DefaultProduct.
        ''' </summary>
        Property ProductId As Long
        Property ParentProduct As String
        Property ProductCode As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long


        ReadOnly Property DefaultProduct As IProduct

    End Interface

    Public Interface IFundRaisingEventDefaultMaps
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventDefaultMap
        Function CreateNew() As IFundRaisingEventDefaultMap
        Function AddNew() As IFundRaisingEventDefaultMap
        Function Add(Item As IFundRaisingEventDefaultMap) As Integer
        Sub Remove(Item As IFundRaisingEventDefaultMap)
        Sub Fill(FundRaisingEventDefaultMapId As Long)

    End Interface

End Namespace
