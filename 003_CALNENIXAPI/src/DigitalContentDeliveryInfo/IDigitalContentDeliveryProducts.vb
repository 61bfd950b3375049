' Declares the collection contract for digital-delivery products. It has a default Integer
' indexer, CreateNew, AddNew, Add returning an Integer, Remove, and a Fill taking a Long of the
' same type as ProductId.
Imports CALNENIX.API.Core

Namespace DigitalContentDeliveryInfo
	Partial Public Interface IDigitalContentDeliveryProducts
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IDigitalContentDeliveryProduct
        Function CreateNew() As IDigitalContentDeliveryProduct
        Function AddNew() As IDigitalContentDeliveryProduct
        Function Add(Item As IDigitalContentDeliveryProduct) As Integer
        Sub Remove(Item As IDigitalContentDeliveryProduct)
        Sub Fill(ProductId As Long)
#End Region

    End Interface
End Namespace
