' Declares the collection contract for digital-delivery file setups. It has a default Integer
' indexer, CreateNew, AddNew, Add, Remove, a Fill by a Long file identifier, and a parameterless
' RemoveDeletedFiles that returns nothing.
Option Strict On

Imports CALNENIX.API.Core

Namespace DigitalContentDeliveryInfo
	Partial Public Interface IDigitalContentDeliverySetupList
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IDigitalContentDeliverySetup
        Function CreateNew() As IDigitalContentDeliverySetup
        Function AddNew() As IDigitalContentDeliverySetup
        Function Add(Item As IDigitalContentDeliverySetup) As Integer
        Sub Remove(Item As IDigitalContentDeliverySetup)
        Sub Fill(FileId As Long)
        Sub RemoveDeletedFiles()
#End Region

    End Interface
End Namespace
