' Declares the collection contract for send-log entries. It has a default Integer indexer,
' CreateNew, AddNew, Add returning an Integer, Remove, and a Fill taking a Decimal of the same
' type as SendLogId.
Imports System
Imports CALNENIX.API.Core

Namespace DigitalContentDeliveryInfo
	Partial Public Interface IDigitalContentDeliverySendLogs
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IDigitalContentDeliverySendLog
        Function CreateNew() As IDigitalContentDeliverySendLog
        Function AddNew() As IDigitalContentDeliverySendLog
        Function Add(Item As IDigitalContentDeliverySendLog) As Integer
        Sub Remove(Item As IDigitalContentDeliverySendLog)
        Sub Fill(SendLogId As Decimal)
#End Region

    End Interface
End Namespace
