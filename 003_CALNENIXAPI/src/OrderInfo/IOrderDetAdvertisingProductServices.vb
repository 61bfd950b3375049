Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace OrderInfo
    ''' <summary>
    ''' Typed collection of advertising order line records. In Fill, OrderLineNumber is Decimal,
    ''' while the deferred receipt collection takes it as Integer. Under Option Strict, an Integer
    ''' line number widens to Decimal implicitly, but a Decimal needs an explicit conversion to go
    ''' the other way. AdvertisingCustomerProductServiceId is Long, matching the property on the
    ''' record.
    ''' </summary>
    Public Interface IOrderDetAdvertisingProductServices
        Inherits IBusinessObjectCollection

        '''<summary>
        ''' Gets OrderDetAdvertisingProduction by using OrderDetAdvertisingProductionService Index
        ''' </summary>
        ''' <value>OrderDetAdvertisingProductionService Index</value>
        Default ReadOnly Property Item(nIndex As Integer) As IOrderDetAdvertisingProductService

        ''' <summary>
        ''' Used to create a new instance of the OrderDetAdvertisingProductionService class.
        ''' </summary>
        ''' <returns>New instance of the OrderDetAdvertisingProductionService class.</returns>
        Function CreateNew() As IOrderDetAdvertisingProductService

        ''' <summary>
        ''' Adds a new OrderDetAdvertisingProductionService to the collection.
        ''' </summary>
        ''' <returns>New OrderDetAdvertisingProductionService.</returns>
        Shadows Function AddNew() As IOrderDetAdvertisingProductService

        ''' <summary>
        ''' Adds an existing OrderDetAdvertisingProductionService to the collection.
        ''' </summary>
        ''' <returns>Index of the added OrderDetAdvertisingProductionService in the collection.</returns>
        Function Add(Item As IOrderDetAdvertisingProductService) As Integer

        ''' <summary>
        ''' Removes an order
        ''' </summary>
        ''' <param name="Item">OrderDetAdvertisingProductionService</param>
        Sub Remove(Item As IOrderDetAdvertisingProductService)

        ''' <summary>
        ''' Fills the collection.
        ''' </summary>
        ''' <param name="OrderNumber">Unique identifier of the order </param>
        ''' <param name="OrderLineNumber">Unique identifier of a separate line item on an order confirmation.</param>
        ''' <param name="AdvertisingCustomerProductServiceId">Unique identifier of a product or service purchased by a customer</param>
        Sub Fill(OrderNumber As String, OrderLineNumber As Decimal, AdvertisingCustomerProductServiceId As Long)
    End Interface
End Namespace
