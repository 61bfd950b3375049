Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo
''' <summary>
''' Interface for the Notification Email Template Business Object
''' </summary>
Public Interface INotificationserviceNotificationEmailTemplate
    Inherits IBusinessObject

    ''' <summary>
    ''' Set or get the associated notification identifier for this email template detail.
    ''' </summary>
    Property NotificationId As long
    ''' <summary>
    ''' Identifier for the Product Notification's Email Details
    ''' </summary>
    Property NotificationEmailDetailId As Decimal
    ''' <summary>
    ''' Sequential number id of the email detail.  The application may refer to this as a simplified header detail number that the User can refer to during an audit process.
    ''' </summary>
    Property NotificationEmailDetailSeq As Integer
    ''' <summary>
    ''' Set or get the internal identifier of a product that has a notification service 
    ''' </summary>
    ''' <remarks>Values found in the Product Info so that this notification service is not redundant of another  notification group that contains the business rules to query ths database for events.</remarks>
    Property OrganizationId As String
    ''' <summary>
    ''' Set or get the internal identifier of a product unit that has a notification service 
    ''' </summary>
    ''' <remarks>Values from Product Info so that this notification service is not redundant of another notification group that contains the business rules to query this database for events.</remarks>
    Property OrganizationUnitId As String
    ''' <summary>
    ''' The Text that the User wants in the Body section of the Email
    ''' </summary>
    Property EmailBodyText As String
    ''' <summary>
    ''' The express ISO Currency Code
    ''' </summary>
    Property CurrencyCode As ICode
    ''' <summary>
    ''' The express ISO Currency Code
    ''' </summary>
    Property CurrencyCodeString As String
    ''' <summary>
    ''' Set or get the associated language for this email template detail.
    ''' </summary>
    Property CultureCode As ICode
    ''' <summary>
    ''' Set or get the associated language for this email template detail.
    ''' </summary>
    Property CultureCodeString As String
    ''' <summary>
    ''' Set or get the the account of the associate row creator associate identifier
    ''' </summary>
    ReadOnly Property AddedBy As String
    ''' <summary>
    ''' Set or get the added on date/timestamp of the associate row creator associate identifier
    ''' </summary>
    ReadOnly Property AddedOn As DateTime
    ''' <summary>
    ''' Set or get the associate identifier of the row changer
    ''' </summary>
    ReadOnly Property ChangedBy As String
    ''' <summary>
    ''' Set or get the sysdate of the row changer associate identifier
    ''' </summary>
    ReadOnly Property ChangedOn As DateTime
    ''' <summary>
    ''' Concurrency identityfier for the row.  Note that this is not incremented per ADO Framework.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long
End Interface

''' <summary>
''' Interface for the Notification Email Templates object
''' </summary>
Public Interface INotificationserviceNotificationEmailTemplates
    Inherits IBusinessObjectCollection
    ''' <summary>
    ''' Access is by position only. Each template holds NotificationId as a Long, but the Fill below
    ''' takes it as a String.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationEmailTemplate
    Function CreateNew() As INotificationserviceNotificationEmailTemplate
    Function AddNew() As INotificationserviceNotificationEmailTemplate
    ''' <summary>
    ''' Add returns an Integer, not the template, so keep your own reference if the object is needed
    ''' after adding.
    ''' </summary>
    Function Add(ByVal Item As INotificationserviceNotificationEmailTemplate) As Integer
    ''' <summary>
    ''' Remove takes the template object itself, not an index or an id.
    ''' </summary>
    Sub Remove(ByVal Item As INotificationserviceNotificationEmailTemplate)
    ''' <summary>
    ''' No culture or currency argument is taken, so choosing a template by CultureCode or
    ''' CurrencyCode has to be done on the filled items. NotificationEmailDetailId and
    ''' NotificationEmailDetailSeq are not arguments either.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal NotificationId As String)
End Interface

End Namespace
