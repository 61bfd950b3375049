' Declares the contract for one record of a digital file sent to a customer. It holds identifiers
' for the log entry, customer, product and file, the file name and title, size and bytes sent, and
' start, end and status times. It also records the remote IP, order line, confirmation number and
' a coded status. Read-only members link to the file setup, the order and the product. Option
' Strict On requires every narrowing conversion in this file to be explicit.
Option Strict On

Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo

Namespace DigitalContentDeliveryInfo
    Partial Public Interface IDigitalContentDeliverySendLog
        Inherits IBusinessObject

#Region " Properties "

        Property SendLogId() As Decimal 'PK
        Property MasterCustomerId() As String        'PK
        Property SubCustomerId() As Integer        'PK
        Property ProductId() As Long        'PK
        ''' <summary>
        ''' FileId is Decimal here but Long on IDigitalContentDeliverySetup. Long to Decimal widens
        ''' implicitly, while Decimal to Long needs an explicit conversion such as CLng under Option
        ''' Strict On.
        ''' </summary>
        Property FileId() As Decimal        'PK
        Property FileToSend() As String
        Property DocumentTitle() As String
        ''' <summary>
        ''' FileSize and BytesSent share the Decimal type, so they can be compared or subtracted
        ''' without conversion.
        ''' </summary>
        Property FileSize() As Decimal
        Property BytesSent() As Decimal
        Property StatusDate() As Date
        Property RemoteIp() As String
        Property StartTime() As Date
        Property EndTime() As Date
        Property OrderNumber() As String
        Property OrderLineNumber() As Integer
        Property ConfirmationNumber() As Decimal
        Property Status As ICode
        Property StatusString As String

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' FileInfo is typed as IDigitalContentDeliverySetup, which connects this log entry to the
        ''' setup contract for the file.
        ''' </summary>
        ReadOnly Property FileInfo() As IDigitalContentDeliverySetup
        ReadOnly Property OrderInfo() As IOrderMaster
        ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct

#End Region

    End Interface
End Namespace
