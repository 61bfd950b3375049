' Declares the typed collection contract for notifications, which the header, footer and queue
' objects expose through their Notifications properties.
Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo

''' <summary>
''' Interface for the Notifications object
''' </summary>
Public Interface INotificationserviceNotifications
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotification
    Function CreateNew() As INotificationserviceNotification
    Function AddNew() As INotificationserviceNotification
    Function Add(ByVal Item As INotificationserviceNotification) As Integer
    Sub Remove(ByVal Item As INotificationserviceNotification)
    ''' <summary>
    ''' NotificationId is a Long here, while the organization and unit keys stay strings.
    ''' </summary>
    Overloads Sub Fill(ByVal NotificationId As Long, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
End Interface
End Namespace
