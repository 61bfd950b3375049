' Typed collection of INotificationserviceNotificationDetail items. Its Fill takes notification
' id, detail id, table order and table name in that order, which puts TableOrder before TableName,
' unlike the detail's property order.
Imports System
Imports CALNENIX.API.Core

Namespace NotificationServiceInfo 
	   
	Public Interface INotificationserviceNotificationDetails
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As INotificationserviceNotificationDetail
		Function CreateNew() As INotificationserviceNotificationDetail
		Function AddNew() As INotificationserviceNotificationDetail
		Overloads Function Add( ByVal Item as INotificationserviceNotificationDetail) as Int32
		Overloads Sub Remove( ByVal Item as INotificationserviceNotificationDetail)
		Overloads Sub Fill( NotificationId as Long,  NotificationDetailId as Long,  TableOrder as Int32,  TableName as String)

	End Interface 

End Namespace
