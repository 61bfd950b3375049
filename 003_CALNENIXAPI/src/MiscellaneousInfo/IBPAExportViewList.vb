' Narrows IBusinessObjectCollection to IBPAExportView items; Fill takes organization, unit,
' publication and statement date, but no IssueSeq, although each view exposes one.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAExportViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAExportView

		Function CreateNew() As IBPAExportView
		Function AddNew() As IBPAExportView
		Function Add(ByVal Item As IBPAExportView) As Integer
		Sub Remove(ByVal Item As IBPAExportView)
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date)
	End Interface
End Namespace
