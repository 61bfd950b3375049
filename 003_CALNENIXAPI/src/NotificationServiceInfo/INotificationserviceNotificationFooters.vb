Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo

#Region "Notification Footer"

''' <summary>
''' Interface for the Notification Footer Business Object
''' </summary>
Public Interface INotificationserviceNotificationFooter
    Inherits IBusinessObject
    ''' <summary>
    ''' Set or get the system identifier of the footer
    ''' </summary>
    Property FooterId As Long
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
    ''' Set or get the name of the footer
    ''' </summary>
    Property FooterName As String
    ''' <summary>
    ''' Set or get the description of the footer
    ''' </summary>
    Property FooterDescription As String
    ''' <summary>
    ''' Set or get the text of the footer
    ''' </summary>
    Property FooterText As String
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
    ''' Read-only, so the linked notifications are changed through the returned collection's Add and
    ''' Remove, never by assigning a new collection.
    ''' </summary>
    ReadOnly Property Notifications As INotificationserviceNotifications

    ''' <summary>
    ''' The Alternate Templates associated with the Notification
    ''' </summary>
    ReadOnly Property AlternateTemplates() As INotificationserviceNotificationAlternateTemplates
End Interface

''' <summary>
''' Interface for the Notification Footers object
''' </summary>
Public Interface INotificationserviceNotificationFooters
    Inherits IBusinessObjectCollection
    ''' <summary>
    ''' Positional indexer. The only declared lookup is Fill by FooterId.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationFooter
    Function CreateNew() As INotificationserviceNotificationFooter
    Function AddNew() As INotificationserviceNotificationFooter
    ''' <summary>
    ''' Add returns an Integer rather than the footer.
    ''' </summary>
    Function Add(ByVal Item As INotificationserviceNotificationFooter) As Integer
    Sub Remove(ByVal Item As INotificationserviceNotificationFooter)
    ''' <summary>
    ''' Filters by FooterId alone. Organization and unit are not arguments, even though each footer
    ''' carries both, as an ICode and as a String.
    ''' </summary>
    Overloads Sub Fill(ByVal FooterId As Long)
End Interface

#End Region

End Namespace
