Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo

#Region "Notifiation Queue"
''' <summary>
''' Interface for the Notification Queue Business Object
''' </summary>
Public Interface INotificationserviceNotificationQueue
    Inherits IBusinessObject
    ''' <summary>
    ''' Set or get the internal identifier of a product that has a notification service 
    ''' </summary>
    ''' <remarks>Values found in the Product Info so that this notification service is not redundant of another  notification group that contains the business rules to query ths database for events.</remarks>
    Property OrganizationId As ICode
    ''' <summary>
    ''' Set or get the internal identifier of a product that has a notification service 
    ''' </summary>
    ''' <remarks>Values found in the Product Info so that this notification service is not redundant of another  notification group that contains the business rules to query ths database for events.</remarks>
    Property OrganizationIdString As String
    ''' <summary>
    ''' Set or get the internal identifier of a product unit that has a notification service 
    ''' </summary>
    ''' <remarks>Values from Product Info so that this notification service is not redundant of another notification group that contains the business rules to query this database for events.</remarks>
    Property OrganizationUnitId As ICode
    ''' <summary>
    ''' Set or get the internal identifier of a product unit that has a notification service 
    ''' </summary>
    ''' <remarks>Values from Product Info so that this notification service is not redundant of another notification group that contains the business rules to query this database for events.</remarks>
    Property OrganizationUnitIdString As String
    ''' <summary>
    ''' Set or get the name of the queue which relates to the 'stored procedure' name based on product business rules to get events and switch queue processing based on delivery schedule
    ''' </summary>
    Property ServiceQueueName As String
    ''' <summary>
    ''' Set or get the description of the service queue
    ''' </summary>
    Property ServiceQueueDescription As String
    ''' <summary>
    ''' Row creator associate identifier
    ''' </summary>
    ReadOnly Property AddedBy As String
    ''' <summary>
    ''' The sysdate/timestamp when the row was added.
    ''' </summary>
    ReadOnly Property AddedOn As DateTime
    ''' <summary>
    ''' Row changer associate identifier
    ''' </summary>
    ReadOnly Property ChangedBy As String
    ''' <summary>
    ''' The sysdate/timestamp when the row was changed.
    ''' </summary>
    ReadOnly Property ChangedOn As DateTime
    ''' <summary>
    ''' Concurrency identityfier for the row.  Note that this is not incremented per ADO Framework.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long
    ''' <summary>
    ''' Set or get the activity of the row.  If a row is flagged ActiveFlag = N then the notification queue will not process this notification group.
    ''' </summary>
    Property ActiveFlag As Boolean
    ''' <summary>
    ''' The collection of notifications available in a queue
    ''' </summary>
    ReadOnly Property Notifications As INotificationserviceNotifications
End Interface

''' <summary>
''' Interface for the Notification Queues object
''' </summary>
Public Interface INotificationserviceNotificationQueues
    Inherits IBusinessObjectCollection
    ''' <summary>
    ''' Positional indexer over queues.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationQueue
    Function CreateNew() As INotificationserviceNotificationQueue
    Function AddNew() As INotificationserviceNotificationQueue
    ''' <summary>
    ''' Add returns an Integer, not the queue.
    ''' </summary>
    Function Add(ByVal Item As INotificationserviceNotificationQueue) As Integer
    Sub Remove(ByVal Item As INotificationserviceNotificationQueue)
    ''' <summary>
    ''' All three arguments are Strings. The queue declares no numeric id, so organization, unit and
    ''' ServiceQueueName together form the lookup. Organization and unit are passed in their String
    ''' forms, not as the ICode properties.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ServiceQueueName As String)
End Interface
#End Region

End Namespace
