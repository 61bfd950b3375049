' Declares a read-only view of a customer's award activity: master and sub customer ids plus flags
' for nominations and assigned reviews. Every member is read-only.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Interface definition For IAwardCustomerActivitiesView
	''' </summary>
	Public Interface IAwardCustomerActivitiesView
		Inherits CALNENIX.API.Core.IBusinessObject

		ReadOnly Property MasterCustomerId() As String
		ReadOnly Property SubCustomerId() As Integer
		ReadOnly Property HasNominations() As Boolean
		ReadOnly Property HasAssignedReviews() As Boolean

	End Interface

End Namespace
