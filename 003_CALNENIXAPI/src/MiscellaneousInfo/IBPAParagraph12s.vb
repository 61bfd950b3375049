' Narrows IBusinessObjectCollection to IBPAParagraph12 items; Fill takes the five identifying
' values through IssueSeq, and IBPAExportView exposes this collection as BPAParagraph12s.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph12S
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph12

		Function CreateNew() As IBPAParagraph12
		Function AddNew() As IBPAParagraph12
		Function Add(ByVal Item As IBPAParagraph12) As Integer
		Sub Remove(ByVal Item As IBPAParagraph12)
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal IssueSeq As Long)
	End Interface
End Namespace
