' Declares a typed collection of IAdvertisermentsView items, with a Shadows Default indexer, add
' and remove members, and a Fill that takes a Long advertisement id.
Imports CALNENIX.API.Core


Namespace AdvertisingInfo
	Public Interface IAdvertisermentsViewList
		Inherits IBusinessObjectCollection

		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisermentsView

		Function CreateNew() As IAdvertisermentsView

		Function AddNew() As IAdvertisermentsView

		Function Add(ByVal Item As IAdvertisermentsView) As Integer

		Sub Remove(ByVal Item As IAdvertisermentsView)

		Shadows Sub Fill(ByVal AdvertisementId As Long)

	End Interface
End Namespace
