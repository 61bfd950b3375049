' Describes a per-warehouse INV610 mapping header. It holds coded settings for file format,
' delimiter, enclosing character and date format, plus a numeric fixed field length, with a
' Details collection of child mapping rows beneath it. Instances are loaded through
' IINV610MappingMasters.Fill.
Namespace InventoriedProductInfo
Public Interface IINV610MappingMaster
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "

    ''' <summary>
    ''' Each coded setting here comes as a pair, an ICode and a String. Confirm in the
    ''' implementation how the two forms relate before setting both.
    ''' </summary>
    Property FileFormatCode() As CALNENIX.API.Core.ICode
    Property FileFormatCodeString() As String
    Property DelimiterCode() As CALNENIX.API.Core.ICode
    Property DelimiterCodeString() As String
    Property EnclosedByCode() As CALNENIX.API.Core.ICode
    Property EnclosedByCodeString() As String
    Property FixedFieldLength() As Decimal
    Property DateFormatCode() As CALNENIX.API.Core.ICode
    Property DateFormatCodeString() As String
    ''' <summary>
    ''' The audit stamps and ConcurrencyId have no setter in this contract, so callers can only read
    ''' them.
    ''' </summary>
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

#End Region

#Region " Child Properties "

    ReadOnly Property Details() As IINV610MappingDetails
#End Region

    Property WarehouseId() As String
    Property OrganizationUnitId() As String
    Property OrganizationId() As String

End Interface

End Namespace
