' Declares a read-only view of an async order batch, and a typed list of such views. Each batch
' exposes its status, editing operator and editing user group as ICode and string pairs. Its
' detail rows sit in a separate nested view list.
Option Strict On
Option Explicit On

Namespace OrderInfo
	 Public Interface IOrderMasterAsyncBatchView
		Inherits CALNENIX.API.Core.IBusinessObject

		ReadOnly Property OrganizationId() As String 
		ReadOnly Property OrganizationUnitId() As String 
		ReadOnly Property Batch() As String 
		ReadOnly Property BatchStatusCode() As CALNENIX.API.Core.ICode
		ReadOnly Property BatchStatusCodeString() As String 
		ReadOnly Property BatchDate() As Date
		ReadOnly Property PostDate() As Date 
		ReadOnly Property CCSettledFlag() As Boolean 
		ReadOnly Property Comments() As String 
		ReadOnly Property EditingOperator() As CALNENIX.API.Core.ICode
		ReadOnly Property EditingOperatorString() As String 
		ReadOnly Property EditingUserGroup() As CALNENIX.API.Core.ICode
		ReadOnly Property EditingUserGroupString() As String 
		ReadOnly Property OrderMasterAsyncDetailsViewList() As IOrderMasterAsyncDetailsViewList

	End Interface 

	 Public Interface IOrderMasterAsyncBatchViewList 
		Inherits CALNENIX.API.Core.IBusinessObjectCollection

		Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMasterAsyncBatchView
		Function CreateNew() As IOrderMasterAsyncBatchView
		Function AddNew() As IOrderMasterAsyncBatchView
		Function Add(ByVal Item As IOrderMasterAsyncBatchView) As Integer
		Sub Remove(ByVal Item As IOrderMasterAsyncBatchView)
		''' <summary>
		''' Takes the same organization, organization unit and batch values that each view exposes
		''' as its first three properties.
		''' </summary>
		Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Batch As String)
	End Interface 

End Namespace 
