Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo
''' <summary>
''' Interface for the Notification Test Recipient Business Object
''' </summary>
Public Interface INotificationserviceNotificationTestRecipient
    Inherits IBusinessObject

    ''' <summary>
    ''' A system identifier for the single recipient test row
    ''' </summary>
    Property TestRecipientId As Long

    ''' <summary>
    ''' The Master Customer ID The Test Receipient is associated with
    ''' </summary>
    Property TestMobileMasterCustomerId As string

    ''' <summary>
    ''' The Sub Customer ID The Test Receipient is associated with
    ''' </summary>
    Property TestMobileSubCustomerId As Integer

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
    ''' Set or get the reciepient identifier to generate a single notification email.  Comma delimited format is supported by the Api/database to support more than one test customer per test.
    ''' </summary>
    Property TestFrom As String
    ''' <summary>
    ''' Set or get the reciepient identifier to generate a single notification email.  Comma delimited format is supported by the Api/database to support more than one test customer per test.
    ''' </summary>
    Property TestTo As String
    ''' <summary>
    ''' Set or get the reciepient identifier to generate a single notification email.  Comma delimited format is supported by the Api/database to support more than one test customer per test.
    ''' </summary>
    Property TestCC As String
    ''' <summary>
    ''' Set or get the reciepient identifier to generate a single notification email.  Comma delimited format is supported by the Api/database to support more than one test customer per test.
    ''' </summary>
    Property TestBcc As String
    ''' <summary>
    ''' Set or get the reciepient identifier to generate a single notification email.  Comma delimited format is supported by the Api/database to support more than one test customer per test.
    ''' </summary>
    Property TestReplyTo As String
    ''' <summary>
    ''' Set or get the activity of the row.  If a row is flagged ActiveFlag = N then the notification process woud not insert this customer (and any notifications record it represents) into the notification services queue table.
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

End Interface

''' <summary>
''' Interface for the NotificationTestReceipient List
''' </summary>
Public Interface INotificationserviceNotificationTestRecipients
    Inherits IBusinessObjectCollection

    ''' <summary>
    ''' Positional indexer over test recipients.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationTestRecipient
    Function CreateNew() As INotificationserviceNotificationTestRecipient
    Function AddNew() As INotificationserviceNotificationTestRecipient
    ''' <summary>
    ''' Add returns an Integer rather than the recipient.
    ''' </summary>
    Function Add(ByVal Item As INotificationserviceNotificationTestRecipient) As Integer
    ''' <summary>
    ''' Remove takes the recipient object, not its TestRecipientId.
    ''' </summary>
    Sub Remove(ByVal Item As INotificationserviceNotificationTestRecipient)
    ''' <summary>
    ''' TestRecipientId comes first and is a Long. Organization and unit follow as Strings, meaning
    ''' the String forms rather than the ICode properties. The TestMobileMasterCustomerId and
    ''' TestMobileSubCustomerId pair is not an argument.
    ''' </summary>
    Overloads Sub Fill(ByVal TestRecipientId As Long, ByVal OrganizationId As string, ByVal OrganizationUnitId As string)
End Interface
End Namespace
