' Declares one rate structure within an organization and unit: description, sort order, default
' and member-price flags, read-only audit fields, and its Defaults and DefaultRates collections.
' IRateStructures fills these by organization, unit and RateStructure.
Namespace ProductInfo
''' <summary>
''' Interface for the Rate Structure Business Object.
''' </summary>
Public Interface IRateStructure
    Inherits CALNENIX.API.Core.IBusinessObject

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    Property Description() As String

    Property SortOrder() As Integer

    Property DefaultStructureFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    Property MemberPriceFlag() As Boolean

    ReadOnly Property Defaults() As CALNENIX.API.ProductInfo.IRateStructureDefaults

    ReadOnly Property DefaultRates() As CALNENIX.API.ProductInfo.IRateStructureDefaultRates

    Property RateStructure() As String

    Property CanPurchaseMemberProductsFlag() As Boolean

    ReadOnly Property CanDeleteStructure() As Boolean

    Property PreventRecursion() As Boolean

    ReadOnly Property IsObjectNew() As Boolean

    ''' <summary>
    ''' Omitting ChangeSortNumber passes -1, and that default is compiled into each caller;
    ''' MoveSortOrderDown works the same way.
    ''' </summary>
    Sub MoveSortOrderUp(Optional ByVal ChangeSortNumber As Integer = -1)

    Sub MoveSortOrderDown(Optional ByVal ChangeSortNumber As Integer = -1)

End Interface
End Namespace
