' Contract for the electronic content delivery record of one order line and one file, keyed by
' OrderNumber, OrderLineNumber and FileId. It tracks status, download count and a download
' deadline. It links read-only to the order detail and the delivery setup list for the file.
Imports CALNENIX.API.Core
Imports CALNENIX.API.DigitalContentDeliveryInfo

Namespace OrderInfo
    Public Interface IOrderDetailECDInfo
        Inherits IBusinessObject

#Region "Properties"
        Property OrderNumber As String
        Property OrderLineNumber As Decimal
        Property FileId As Long
        Property StatusDate As Date
        Property DownloadCount As Long
        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ConcurrencyId As Long
        ReadOnly Property OrderDetail As IOrderDetail
        ReadOnly Property DCDFileDetails As IDigitalContentDeliverySetupList
        ReadOnly Property NumberOfDownloadsPurchased As Long
        Property Status As CALNENIX.API.Core.ICode
        Property StatusString As String 
        ''' <summary>
        ''' StatusDateString and DownloadUntilDateString are read-only text counterparts to the
        ''' settable StatusDate and DownloadUntilDate.
        ''' </summary>
        ReadOnly Property StatusDateString As String
        ReadOnly Property DownloadUntilDateString As String
        ReadOnly Property FileName As String
        Property DownloadUntilDate As Date


#End Region

    End Interface

End Namespace
