' Contract for the bank transfer setup on one order line, plus its typed collection. It holds the
' routing number, bank name and account number, a begin and end date, prenote state, an end reason
' code and the final installment date and amount, and links read-only to the order detail. The end
' reason and account type are each exposed as an ICode and String pair. The list's Fill loads by
' order number and Decimal line number.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailEftInfo
        Inherits IBusinessObject

#Region "Properties"

        Property OrderNumber As String
        Property OrderLineNumber As Decimal
        Property RoutingNumber As String
        Property BankName As String
        Property BankAccountNumber As String
        ''' <summary>
        ''' BeginDate and EndDate are plain Date values, and no ordering between them is declared
        ''' here.
        ''' </summary>
        Property BeginDate As Date
        Property EndDate As Date


        Property PrenoteRequiredFlag As Boolean
        Property PrenoteDate As Date
        Property EftEndReasonCode As CALNENIX.API.Core.ICode
        Property EftEndReasonCodeString As String 'Needed for BRIDGE Version

        ''' <summary>
        ''' The last installment is described by one date and one Decimal amount, not by a schedule.
        ''' </summary>
        Property LastInstallmentDate As System.DateTime
        Property BaseLastInstallmentAmount As Decimal

        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ConcurrencyId As Long

        Property AccountTypeCode As CALNENIX.API.Core.ICode
        Property AccountTypeCodeString As String  'Needed for EMC2 bridge Version

        Property BankAccountNumberEncrypted As String  'Needed for EMC2 data transfer (pass already encrypted data for ORD 0197 API call)
        Property CustomerEftInfoId As Long  'Needed for EMC2 data transfer (store initial customerEftInfo that generated EFT info for an order
        ReadOnly Property OrderDetail As IOrderDetail

#End Region

    End Interface

    Public Interface IOrderDetailEftInfoList
        Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailEftInfo

#End Region

#Region "Methods"
        Overloads Function CreateNew() As IOrderDetailEftInfo
        Overloads Function AddNew() As IOrderDetailEftInfo

        Overloads Function Add(ByVal Item As IOrderDetailEftInfo) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailEftInfo)

        Overloads Sub Fill(ByVal OrderNumber As String, 
                           ByVal OrderLineNumber As Decimal)

#End Region

    End Interface
End Namespace
