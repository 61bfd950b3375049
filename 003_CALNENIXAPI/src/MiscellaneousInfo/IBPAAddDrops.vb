' Narrows IBusinessObjectCollection to IBPAAddDrop items with typed indexing, creation, adding and
' removal.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAAddDrops
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAAddDrop

		Function CreateNew() As IBPAAddDrop
		Function AddNew() As IBPAAddDrop
		Function Add(ByVal Item As IBPAAddDrop) As Integer
		Sub Remove(ByVal Item As IBPAAddDrop)
		''' <summary>
		''' Fill's nine parameters follow the item's first nine properties in the same order and
		''' types, from ReportingJobId through the AddDrop string.
		''' </summary>
		Sub Fill(ByVal ReportingJobId As Long, ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal IssueSeq As Long, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal AddDrop As String)
	End Interface
End Namespace
