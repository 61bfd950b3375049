' Declares one bin location inside a warehouse, keyed by OrganizationId, OrganizationUnitId,
' WarehouseId and BinLocation, with read-only audit fields.
Namespace ProductInfo
''' <summary>
''' Interface for the ProductWarehouseBin Business Object.
''' </summary>
Public Interface IProductWarehouseBin
    Inherits CALNENIX.API.Core.IBusinessObject

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    Property WarehouseId() As String

    Property BinLocation() As String

    ''' <summary>
    ''' CanBeDeleted is read-only, so whether a bin can be deleted is decided by the implementation,
    ''' not the caller.
    ''' </summary>
    ReadOnly Property CanBeDeleted() As Boolean

End Interface
End Namespace
