' Declares the typed collection contract for order advertising details.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderAdvertisingDetails
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderAdvertisingDetail
    Function CreateNew() As IOrderAdvertisingDetail
    Function AddNew() As IOrderAdvertisingDetail
    Function Add(ByVal Item As IOrderAdvertisingDetail) As Integer
    Sub Remove(ByVal Item As IOrderAdvertisingDetail)

    ''' <summary>
    ''' Fill takes the order number and the Decimal line number, two of the parts of the parent
    ''' order detail key that each IOrderAdvertisingDetail exposes.
    ''' </summary>
    Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)
End Interface
End Namespace
