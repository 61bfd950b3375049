' Narrows IBusinessObjectCollection to IBPAParagraph3C items with typed indexing, creation, adding
' and removal.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph3Cs
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph3C

		Function CreateNew() As IBPAParagraph3C
		Function AddNew() As IBPAParagraph3C
		Function Add(ByVal Item As IBPAParagraph3C) As Integer
		Sub Remove(ByVal Item As IBPAParagraph3C)
		''' <summary>
		''' AddressAnalysisCode arrives as a String, matching the item's AddressAnalysisCodeString
		''' rather than its ICode property of the same name.
		''' </summary>
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal IssueSeq As Long, ByVal AddressAnalysisCode As String)
	End Interface
End Namespace
