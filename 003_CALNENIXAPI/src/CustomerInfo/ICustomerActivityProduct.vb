' Defines the contract for a product referenced by a customer activity and its typed collection,
' which ICustomerActivity exposes as ReferenceProducts. A record is the pair CustomerActivityId
' and ProductId plus audit fields, with read-only ProductInfo and ProductName for the product.
Option Explicit On
Option Strict On 

Namespace CustomerInfo

    Public Interface ICustomerActivityProduct
        Inherits CALNENIX.API.Core.IBusinessObject

        '--> file object fields
        Property CustomerActivityId() As Long
        Property ProductId() As Long
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        '--> reference fields
        ReadOnly Property ProductInfo() As ProductInfo.IProduct
        ReadOnly Property ProductName() As String

    End Interface

    Public Interface ICustomerActivityProducts
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        '--> properties
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerActivityProduct

        '--> methods
        Function CreateNew() As ICustomerActivityProduct
        Function AddNew() As ICustomerActivityProduct
        Function Add(ByVal Item As ICustomerActivityProduct) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerActivityProduct) 'this is to remove from the array (not db)
        ''' <summary>
        ''' Fill needs both ids, matching the item's CustomerActivityId and ProductId rather than a
        ''' single id.
        ''' </summary>
        Sub Fill(ByVal CustomerActivityId As Long, ByVal ProductId As Long)

    End Interface

End Namespace
