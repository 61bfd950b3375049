Imports CALNENIX.API.Core

Namespace OrderInfo
''' <summary>
''' History row for a customer address replaced on an order line. Only AddedBy and AddedOn are
''' declared; there is no ChangedBy or ChangedOn, unlike most objects here.
''' </summary>
Public Interface IOrderAddressHistory
    Inherits IBusinessObject

    ''' <summary>
    ''' Settable Long id, and the only argument the collection's Fill takes. OrderLineNumber in this
    ''' interface is an Integer, not a Decimal.
    ''' </summary>
    Property OrderAddressHistoryId As Long
    ''' <summary>
    ''' Custoemr identifier assigned to a customer at the Organization - Organization Unit level.  Represents the 'parent' customer grouping value in a 2 part unique key (Master-Sub or Business-Secondary)
    ''' </summary>
    ''' <remarks>Unique Customer master identifier</remarks>
    Property MasterCustomerId As String

    ''' <summary>
    ''' Customer child identifier assigned to a customer at the Organization - Organization Unit in a 2 part unique key with the MasterCustomerId.  Represents the 'child' segment of a Master-Sub unique key.
    ''' </summary>
    ''' <remarks>Unique Customer subcustomer identifier</remarks>
    Property SubCustomerId As Integer

    ''' <summary>
    ''' A System Data Module assigned value to indemitify the reference to a CustomerAddressId on an order
    ''' </summary>
    Property CustomerAddressId As Long

    ''' <summary>
    ''' An enumerated code for the address type
    ''' </summary>
    Property AddressTypeCode As ICode

    ''' <summary>
    ''' Set or get the enumerated value representing the version of the Address
    ''' 1- paper bill to
    ''' 2 - ebiz bill to
    ''' 3 - paper ship to
    ''' 4 - ebiz ship to
    ''' </summary>
    Property AddressTypeCodeString As String


    ''' <summary>
    ''' Set or get the Ordernumber of the Order containing the Customer's Adrress being replaced
    ''' </summary>
    Property OrderNumber As String

    ''' <summary>
    ''' Set or get the Order Line Number of the Order Detail containing the Customer's Address being replaced
    ''' </summary>
    Property OrderLineNumber As Integer

    ''' <summary>
    ''' Set or get the Original Address associated with the Customer's Address Id
    ''' </summary>
    Property AddressLabel As String

    ''' <summary>
    ''' An enumerated code for the Address Use Code
    ''' </summary>
    Property AddressUseCode As ICode

    ''' <summary>
    ''' An enumerated code for the Address Use Code
    ''' </summary>
    Property AddressUseCodeString As String
    ''' <summary>
    ''' Set or get the Use  Date of the Address.
    ''' </summary>
    Property UseDate As DateTime

    ''' <summary>
    ''' Set or get the account of the associate row creator associate identifier
    ''' </summary>
    ReadOnly Property AddedBy As String

    ''' <summary>
    ''' Set or get the added on date/timestamp of the associate row creator associate identifier
    ''' </summary>
    ReadOnly Property AddedOn As DateTime
    ''' <summary>
    ''' Concurrency identityfier for the row.  Note that this is not incremented per ADO Framework.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long

End Interface
End Namespace
