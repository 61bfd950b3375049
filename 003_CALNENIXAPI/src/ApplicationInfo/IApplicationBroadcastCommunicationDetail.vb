Imports CALNENIX.API.Core

Namespace ApplicationInfo
	Public Interface IApplicationBroadcastCommunicationDetail
		Inherits Core.IBusinessObject

		''' <summary>
		''' The sequence and parent id are ReadOnly, so a detail row's identifying values cannot be
		''' changed through this interface.
		''' </summary>
		ReadOnly Property ApplicationBroadcastCommunicationDetailSeq As Long
		ReadOnly Property ApplicationBroadcastCommunicationId As Long
		Property DestinationAddress As String
		''' <summary>
		''' CommunicationType, DeliveryStatusCode and ErrorCode each appear as an ICode with a
		''' String twin.
		''' </summary>
		Property CommunicationType As ICode
		Property CommunicationTypeString As String
		Property DeliveryStatusCode As ICode
		Property DeliveryStatusCodeString As String
		Property MarketingMailDetailId As Long
		''' <summary>
		''' NumberOfAttempts and Duration are Decimals, not integer counts.
		''' </summary>
		Property NumberOfAttempts As Decimal
		Property ProspectId As String
		Property MasterCustomerId As Integer
		Property SubCustomerId As Integer

		Property OrderNumber As String
		Property Duration As Decimal

		''' <summary>
		''' Gets the user id that added the ApplicationBroadcastCommunicationDetail record
		''' </summary>
		ReadOnly Property AddedBy As String

		''' <summary>
		''' Gets the system datestamp when the ApplicationBroadcastCommunicationDetail record was added 
		''' </summary>
		ReadOnly Property AddedOn As Date

		''' <summary>
		''' Gets the user id that last modified the ApplicationBroadcastCommunicationDetail record
		''' </summary>
		ReadOnly Property ChangedBy As String

		''' <summary>
		''' Gets the system datestamp when the ApplicationBroadcastCommunicationDetail record was last modified
		''' </summary>
		ReadOnly Property ChangedOn As Date

		''' <summary>
		''' Gets the concurrency id.
		''' </summary>
		ReadOnly Property ConcurrencyId As Long

		''' <summary>
		''' Gets or sets the error code
		''' </summary>
		''' <value>
		''' Error code values
		''' </value>
		''' <returns>
		''' Error code values
		''' </returns>
		Property ErrorCode As ICode

		''' <summary>
		''' Gets or sets the error code string.
		''' </summary>
		Property ErrorCodeString As String

	End Interface
End Namespace
