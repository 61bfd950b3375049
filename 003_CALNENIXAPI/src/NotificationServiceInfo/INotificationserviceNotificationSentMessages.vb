Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo

#Region "Notification Sent Message"

''' <summary>
''' Interface for the Notification Sent Message Business Object
''' </summary>
Public Interface INotificationserviceNotificationSentMessage
    Inherits IBusinessObject

    ''' <summary>
    ''' The identifier of the sent message
    ''' </summary>
    ''' <remarks>Message identifier</remarks>
    ReadOnly Property MessageId As Long
    ''' <summary>
    ''' The notification group id that the notification event belongs to
    ''' </summary>
    ''' <remarks>Notification identifier</remarks>
    ReadOnly Property NotificationId As Long
    ''' <summary>
    ''' The sessionid of the calling service
    ''' </summary>
    ReadOnly Property Sessionid As String
    ''' <summary>
    ''' The relationship row descriptor that is used when identifying the notification customer.  This may be a customer identifier or an order number. depending upon the listed notification event.
    ''' </summary>
    ''' <remarks>Customer or Order identifier</remarks>
    ReadOnly Property Uniqueid As String
    ''' <summary>
    ''' The customers email address
    ''' </summary>
    ReadOnly Property EmailAddress As String
    ''' <summary>
    ''' The subject of the Email to be sent
    ''' </summary>
    ReadOnly Property MessageSubject As String
    ''' <summary>
    ''' The Text of the Email to be sent
    ''' </summary>
    ReadOnly Property MessageText As String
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
    ''' The attachments of the sent message
    ''' </summary>
    Property Attachments As String
    ''' <summary>
    ''' The details of the notification sent message
    ''' </summary>
    ReadOnly Property Details As INotificationserviceNotificationSentMessageDetails
    ''' <summary>
    ''' The notification parent object where the notification is defined
    ''' </summary>
    ReadOnly Property NotificationInfo As INotificationserviceNotification
End Interface

''' <summary>
''' Interface for the Notification Sent Messages object
''' </summary>
Public Interface INotificationserviceNotificationSentMessages
    Inherits IBusinessObjectCollection
    ''' <summary>
    ''' Positional indexer over sent messages.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationSentMessage
    Function CreateNew() As INotificationserviceNotificationSentMessage
    Function AddNew() As INotificationserviceNotificationSentMessage
    ''' <summary>
    ''' Add returns an Integer rather than the message.
    ''' </summary>
    Function Add(ByVal Item As INotificationserviceNotificationSentMessage) As Integer
    Sub Remove(ByVal Item As INotificationserviceNotificationSentMessage)
    ''' <summary>
    ''' Looks up by MessageId alone. NotificationId and Sessionid are on every message but are not
    ''' arguments.
    ''' </summary>
    Overloads Sub Fill(ByVal MessageId As Long)
End Interface

#End Region

#Region "Notiification Sent Message Detail"

''' <summary>
''' Interface for the Notification Sent Message Detail Business Object
''' </summary>
Public Interface INotificationserviceNotificationSentMessageDetail
    Inherits IBusinessObject

    ''' <summary>
    ''' The message identifer this detail belongs to
    ''' </summary>
    ''' <remarks>Message identifier</remarks>
    ReadOnly Property MessageId As Long
    ''' <summary>
    ''' Master Customer Identifier from the initial sso.sso_view_crm_customer_structure table.
    ''' </summary>
    ReadOnly Property MasterCustomerId As String
    ''' <summary>
    ''' Sub Customer Identifier from the initial sso.sso_view_crm_customer_structure table.
    ''' </summary>
    ReadOnly Property SubCustomerId As Integer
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
''' Interface for the Notification Sent Message Details object
''' </summary>
Public Interface INotificationserviceNotificationSentMessageDetails
    Inherits IBusinessObjectCollection
    ''' <summary>
    ''' Items are the rows of one sent message, keyed by the message and a customer.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationSentMessageDetail
    Function CreateNew() As INotificationserviceNotificationSentMessageDetail
    Function AddNew() As INotificationserviceNotificationSentMessageDetail
    ''' <summary>
    ''' Add returns an Integer rather than the detail.
    ''' </summary>
    Function Add(ByVal Item As INotificationserviceNotificationSentMessageDetail) As Integer
    Sub Remove(ByVal Item As INotificationserviceNotificationSentMessageDetail)
    ''' <summary>
    ''' The customer key has two parts: MasterCustomerId as a String and SubCustomerId as an
    ''' Integer. Both halves have to be passed, together with the MessageId.
    ''' </summary>
    Overloads Sub Fill(ByVal MessageId As Long, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)
End Interface

#End Region

End Namespace
