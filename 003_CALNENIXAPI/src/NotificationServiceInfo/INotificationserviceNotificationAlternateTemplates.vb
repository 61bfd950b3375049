' Typed collection of INotificationserviceNotificationAlternateTemplate items with two Fill
' overloads. One is keyed on AlternateTemplateId. The other takes organization, organization unit
' and notification id, all as strings.
Imports System
Imports CALNENIX.API.Core

Namespace NotificationServiceInfo 
	   
	Public Interface INotificationserviceNotificationAlternateTemplates
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As INotificationserviceNotificationAlternateTemplate
		Function CreateNew() As INotificationserviceNotificationAlternateTemplate
		Function AddNew() As INotificationserviceNotificationAlternateTemplate
		Overloads Function Add( ByVal Item as INotificationserviceNotificationAlternateTemplate) as Int32
		Overloads Sub Remove( ByVal Item as INotificationserviceNotificationAlternateTemplate)
		Overloads Sub Fill( AlternateTemplateId as Long)
		''' <summary>
		''' This overload passes NotificationId as a String, though the notification's own key is a
		''' Long.
		''' </summary>
		Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal NotificationId As String)

	End Interface 

End Namespace
