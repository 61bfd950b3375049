' Declares the typed collection of IAwardCustomerActivitiesView items over
' IBusinessObjectCollection, with indexed access, creation, add, remove and a Fill keyed by master
' and sub customer id.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Business collection of IAwardCustomerActivitiesView objects
	''' </summary>
	Public Interface IAwardCustomerActivitiesViewList
		Inherits CALNENIX.API.Core.IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAwardCustomerActivitiesView
		Function CreateNew() As IAwardCustomerActivitiesView
        Function AddNew() As IAwardCustomerActivitiesView
        Function Add(ByVal Item As IAwardCustomerActivitiesView) As Integer
        Sub Remove(ByVal Item As IAwardCustomerActivitiesView)
        ''' <summary>
        ''' SubCustomerId is an Integer and MasterCustomerId a String, the same types the view's own
        ''' properties use.
        ''' </summary>
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)

    End Interface

End Namespace
