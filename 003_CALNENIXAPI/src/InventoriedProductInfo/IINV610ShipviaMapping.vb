' The read-only audit stamps and ConcurrencyId travel with each mapping row, and callers cannot
' set them through this contract. Lookup by vendor code goes through IINV610ShipviaMappings.Fill.
Namespace InventoriedProductInfo
''' <summary>
''' Pairs VendorShipViaCode with MilerelShipviaCode for one warehouse within an organization and
''' unit.
''' </summary>
Public Interface IINV610ShipviaMapping
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "

    ''' <summary>
    ''' Only the target side is typed as an ICode with a String twin. VendorShipViaCode is a plain
    ''' String, so a vendor value needs no code-list entry to be stored.
    ''' </summary>
    Property MilerelShipviaCode() As CALNENIX.API.Core.ICode
    Property MilerelShipviaCodeString() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

#End Region

#Region " Child Properties "

#End Region

#Region " Properties "
    Property WarehouseId() As String
    Property VendorShipViaCode() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String

#End Region
End Interface

End Namespace
