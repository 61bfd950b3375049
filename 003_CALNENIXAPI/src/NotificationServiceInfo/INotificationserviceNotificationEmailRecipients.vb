' Declares the typed collection contract for email recipients. It builds on
' IBusinessObjectCollection so that each member works with
' INotificationserviceNotificationEmailRecipient rather than a general object.
Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo
''' <summary>
''' Interface for the Notification Email Recipients collection
''' </summary>
Public Interface INotificationserviceNotificationEmailRecipients
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationEmailRecipient
    Function CreateNew() As INotificationserviceNotificationEmailRecipient
    Function AddNew() As INotificationserviceNotificationEmailRecipient
    Function Add(ByVal Item As INotificationserviceNotificationEmailRecipient) As Integer
    Sub Remove(ByVal Item As INotificationserviceNotificationEmailRecipient)
    ''' <summary>
    ''' Fill is keyed by organization, organization unit and notification, the same three string
    ''' keys that the alternate template list uses.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal NotificationId As String)
End Interface
End Namespace
