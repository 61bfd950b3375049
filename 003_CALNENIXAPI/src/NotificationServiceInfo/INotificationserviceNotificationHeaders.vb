Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo

#Region "Notification Header"
''' <summary>
''' Interface for the Notification Header Business Object
''' </summary>
Public Interface INotificationserviceNotificationHeader
    Inherits IBusinessObject

    ''' <summary>
    ''' Set or get the system identifier of the header
    ''' </summary>
    Property HeaderId As Long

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
    ''' Set or get the name of the header
    ''' </summary>
    Property HeaderName As String
    ''' <summary>
    ''' Set or get the description of the header
    ''' </summary>
    Property HeaderDescription As String
    ''' <summary>
    ''' Set or get the text of the header
    ''' </summary>
    Property HeaderText As String
    ''' <summary>
    ''' Set or get the activity of the row.
    ''' </summary>
    Property ActiveFlag As Boolean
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
    ''' Read-only like the footer's Notifications. Links are added or removed through the returned
    ''' collection.
    ''' </summary>
    ReadOnly Property Notifications As INotificationserviceNotifications

    ''' <summary>
    ''' The Alternate Templates associated with the Notification
    ''' </summary>
    ReadOnly Property AlternateTemplates As INotificationserviceNotificationAlternateTemplates
End Interface

''' <summary>
''' Interface for the Notification Headers object
''' </summary>
Public Interface INotificationserviceNotificationHeaders
    Inherits IBusinessObjectCollection
    ''' <summary>
    ''' Positional indexer. The only declared lookup is Fill by HeaderId.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationHeader
    Function CreateNew() As INotificationserviceNotificationHeader
    Function AddNew() As INotificationserviceNotificationHeader
    ''' <summary>
    ''' Add returns an Integer rather than the header.
    ''' </summary>
    Function Add(ByVal Item As INotificationserviceNotificationHeader) As Integer
    Sub Remove(ByVal Item As INotificationserviceNotificationHeader)
    ''' <summary>
    ''' Filters by HeaderId alone. Organization and unit are not arguments, although each header
    ''' holds them in both ICode and String form.
    ''' </summary>
    Overloads Sub Fill(ByVal HeaderId As Long)
End Interface

#End Region

End Namespace
