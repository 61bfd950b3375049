' Typed collection of INotificationserviceMobileNotificationMessage items. It has indexer,
' creation, add and remove members and a Fill keyed on MessageId alone, so the message's
' NotificationId is not part of that key.
Imports System
Imports CALNENIX.API.Core

Namespace NotificationServiceInfo 
	   
	Public Interface INotificationserviceMobileNotificationMessages
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As INotificationserviceMobileNotificationMessage
		Function CreateNew() As INotificationserviceMobileNotificationMessage
		Function AddNew() As INotificationserviceMobileNotificationMessage
		Overloads Function Add( ByVal Item as INotificationserviceMobileNotificationMessage) as Int32
		Overloads Sub Remove( ByVal Item as INotificationserviceMobileNotificationMessage)
		Overloads Sub Fill( MessageId as Long)

	End Interface 

End Namespace
