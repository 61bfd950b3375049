Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace OrderInfo

    ''' <summary>
    ''' A single deferred receipt record, despite the plural name. It is keyed by
    ''' DeferredAuthReference, OrderNumber, OrderLineNumber and DeferredReceiptNumber, the four
    ''' values IOrderDeferredReceiptes.Fill takes in that order. ConcurrencyId is a String here,
    ''' while the other entities in this namespace declare it as Long.
    ''' </summary>
    Public Interface IOrderDeferredReceipts
        Inherits CALNENIX.API.Core.IBusinessObject

        ''' <summary>
        ''' Identifies the deferred receipt by its authorization currency conversion and reference.
        ''' </summary>
        Property DeferredAuthReference As String

        ''' <summary>
        ''' Unique identifier of the order.
        ''' </summary>
        Property OrderNumber As String

        ''' <summary>
        ''' Unique identifier of the order line.
        ''' </summary>
        Property OrderLineNumber As Integer

        ''' <summary>
        ''' Unique identifier of the deferred receipt.
        ''' </summary>
        Property DeferredReceiptNumber As Long


        ''' <summary>
        ''' Contains an expiration date, if applicable, of deferred credit card authorization.
        ''' </summary>
        Property DeferredCCAuthExpDate As Date

        ''' <summary>
        ''' The user id added the record to the table.
        ''' </summary>
        ReadOnly Property AddedBy As String

        ''' <summary>
        ''' The date and time when this record was added to the table.
        ''' </summary>
        ReadOnly Property AddedOn As Date

        ''' <summary>
        ''' The user id changed the record last time.
        ''' </summary>
        ReadOnly Property ChangedBy As String

        ''' <summary>
        ''' The date and time changed the record last time.
        ''' </summary>
        ReadOnly Property ChangedOn As Date

        ''' <summary>
        ''' Used to maintain concurrency.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As String

        ''' <summary>
        ''' Gets or sets the credit card number used to make the payment.
        ''' </summary>
        Property CustomerCreditCardProfileId As Long

    End Interface

End Namespace
