' Narrows IBusinessObjectCollection to IBPAParagraph3B items with typed indexing, creation, adding
' and removal.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph3Bs
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph3B

		Function CreateNew() As IBPAParagraph3B
		Function AddNew() As IBPAParagraph3B
		Function Add(ByVal Item As IBPAParagraph3B) As Integer
		Sub Remove(ByVal Item As IBPAParagraph3B)
		''' <summary>
		''' QualificationMethodCode is taken as a String, so it corresponds to the item's
		''' QualificationMethodCodeString, not to its ICode property of the same name.
		''' </summary>
		Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal IssueSeq As Long, ByVal QualificationMethodCode As String)
	End Interface
End Namespace
