' One table entry in a notification's detail list, with a TableName, an Int32 TableOrder position,
' active and attachment flags and a PreventRecursion flag. Two methods move the entry within that
' order.
Imports System
Imports CALNENIX.API.Core

Namespace NotificationServiceInfo 
	
	Public Interface INotificationserviceNotificationDetail
	Inherits IBusinessObject

		Property NotificationId() As Long
		Property NotificationDetailId() As Long
		Property TableName() As String
		Property TableOrder() As Int32
		Property ActiveFlag() As Boolean
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		Property AttachmentTableFlag() As Boolean
		Property PreventRecursion() As Boolean
		''' <summary>
		''' Both move methods default NewTableOrderNumber to -1, so a call without an argument
		''' passes -1.
		''' </summary>
		Sub MoveTableOrderDown(Optional NewTableOrderNumber As Integer = -1)
		Sub MoveTableOrderUp(Optional NewTableOrderNumber As Integer = -1)
	End Interface 
End Namespace
