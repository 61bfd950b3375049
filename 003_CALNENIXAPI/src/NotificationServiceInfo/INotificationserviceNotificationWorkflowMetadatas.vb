Imports CALNENIX.API.Core
Imports CALNENIX.API.NotificationServiceInfo

Namespace NotificationServiceInfo

#Region "Notification Workflow Metadata"
''' <summary>
''' Interface for the Notification Workflow Metadata Business Object
''' </summary>
Public Interface INotificationserviceNotificationWorkflowMetadata
    Inherits IBusinessObject

    ''' <summary>
    ''' A system identifier for the workflow metadata row
    ''' </summary>
    Property WorkflowMetadataId As Long
    ''' <summary>
    ''' The notification group id that the notification event belongs to
    ''' </summary>
    ''' <remarks>Notification identifier</remarks>
    Property NotificationId As Long

    ''' <summary>
    ''' The key data element of the source table in the Process Database
    ''' </summary>
    Property DatabaseColumnName As String

    ''' <summary>
    ''' The API Property Name that will be injected within the API during the Notification Service Process Run
    ''' </summary>
    Property ApiPropertyName As String
    ''' <summary>
    ''' The Order of the Columns within the Metadata
    ''' </summary>
    Property SortOrder As Integer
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
''' Interface for the Notification Workflow Metadata List
''' </summary>
Public Interface INotificationserviceNotificationWorkflowMetadatas
    Inherits IBusinessObjectCollection

    ''' <summary>
    ''' Positional indexer. SortOrder is only a property on each item, and nothing declared here
    ''' ties the indexer's order to it.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As INotificationserviceNotificationWorkflowMetadata
    Function CreateNew() As INotificationserviceNotificationWorkflowMetadata
    Function AddNew() As INotificationserviceNotificationWorkflowMetadata
    Function Add(ByVal Item As INotificationserviceNotificationWorkflowMetadata) As Integer
    Sub Remove(ByVal Item As INotificationserviceNotificationWorkflowMetadata)
    ''' <summary>
    ''' Filters by WorkflowMetadataId alone, not by NotificationId, even though each metadata row
    ''' carries one.
    ''' </summary>
    Overloads Sub Fill(ByVal WorkflowMetadataId As Long)
End Interface

#End Region

End Namespace
