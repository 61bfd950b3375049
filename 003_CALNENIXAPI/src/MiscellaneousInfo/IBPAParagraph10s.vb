' Narrows IBusinessObjectCollection to IBPAParagraph10 items; Fill ends with an IssueDate where
' several sibling paragraph collections take an IssueSeq.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph10s
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph10

		Function CreateNew() As IBPAParagraph10
		Function AddNew() As IBPAParagraph10
		Function Add(ByVal Item As IBPAParagraph10) As Integer
		Sub Remove(ByVal Item As IBPAParagraph10)
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal IssueDate As Date)
	End Interface
End Namespace
