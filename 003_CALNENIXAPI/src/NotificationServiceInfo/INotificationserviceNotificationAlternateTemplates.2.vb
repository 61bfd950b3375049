' Declares the typed collection contract for alternate templates. The Default Item indexer gives
' read-only access by integer position, and Fill loads the list from three string keys.
Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo
''' <summary>
''' Interface for the Notification Alternate Templates collection
''' </summary>
Public Interface INotificationserviceNotificationAlternateTemplates
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationAlternateTemplate
    Function CreateNew() As INotificationserviceNotificationAlternateTemplate
    Function AddNew() As INotificationserviceNotificationAlternateTemplate
    Function Add(ByVal Item As INotificationserviceNotificationAlternateTemplate) As Integer
    Sub Remove(ByVal Item As INotificationserviceNotificationAlternateTemplate)
    ''' <summary>
    ''' All three keys, including NotificationId, are passed as strings, in the order organization,
    ''' unit, notification.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal NotificationId As String)
End Interface

End Namespace
