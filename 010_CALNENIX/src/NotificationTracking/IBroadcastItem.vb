Namespace NotificationTracking
    ''' <summary>
    ''' An item BroadcastItemManager runs whenever its tracker says its interval is due.
    ''' </summary>
    Public Interface IBroadcastItem
        ReadOnly Property NotificationTracker() As NotificationTracker
        ReadOnly Property NotificationInterval() As NotificationInterval
        Sub DoAction()
    End Interface
End Namespace
