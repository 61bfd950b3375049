Option Explicit On
Option Strict On


Imports CALNENIX.API.Core

Namespace OrderInfo


    ''' <summary>
    ''' Typed collection of deferred receipts. Fill takes the four key parts in the same order as
    ''' the record declares them. OrderLineNumber is Integer and DeferredReceiptNumber is Long.
    ''' Under Option Strict, passing a Long or Decimal line number needs an explicit conversion.
    ''' Shadows on AddNew hides the base member, so the typed result is reached only through this
    ''' interface.
    ''' </summary>
    Public Interface IOrderDeferredReceiptes
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        '''<summary>
        ''' Gets OrderDeferredReceipts by using OrderDeferredReceipts Index
        ''' </summary>
        ''' <value>OrderDeferredReceipts Index</value>
        Default ReadOnly Property Item(nIndex As Integer) As IOrderDeferredReceipts

        ''' <summary>
        ''' Used to create a new instance of the OrderDeferredReceipts class.
        ''' </summary>
        ''' <returns>New instance of the OrderDeferredReceipts class.</returns>
        Function CreateNew() As IOrderDeferredReceipts

        ''' <summary>
        ''' Adds a new deferred receipt to the collection.
        ''' </summary>
        ''' <returns>New OrderDeferredReceipts.</returns>
        Shadows Function AddNew() As IOrderDeferredReceipts

        ''' <summary>
        ''' Adds an existing OrderDeferredReceipts to the collection.
        ''' </summary>
        ''' <returns>Index of the added AddOrderDeferredReceipts in the collection.</returns>
        Function Add(Item As IOrderDeferredReceipts) As Integer

        ''' <summary>
        ''' Removes an OrderDeferredReceipts
        ''' </summary>
        ''' <param name="Item">OrderDeferredReceipts</param>
        Sub Remove(Item As IOrderDeferredReceipts)

        ''' <summary>
        ''' Fills the collection.
        ''' </summary>
        ''' <param name="DeferredAuthReference">Identifies the deferred receipt by its authorization currency conversion and reference </param>
        ''' <param name="OrderNumber">Unique identifier of the order</param>
        ''' <param name="OrderLineNumber">Unique identifier of the order line</param>
        ''' <param name="DeferredReceiptNumber">Unique identifier of the deferred receipt</param>
        Sub Fill(DeferredAuthReference As String, OrderNumber As String, OrderLineNumber As Integer, DeferredReceiptNumber As Long)
    End Interface

End Namespace
