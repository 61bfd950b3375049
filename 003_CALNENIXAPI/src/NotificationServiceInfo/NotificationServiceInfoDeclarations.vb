' Declares INotificationserviceNotificationEmailRecipient, an interface that adds no members to
' IBusinessObject.
Imports CALNENIX.API.Core

Namespace NotificationServiceInfo

    Public Interface INotificationserviceNotificationEmailRecipient
        Inherits IBusinessObject
    End Interface

End Namespace
