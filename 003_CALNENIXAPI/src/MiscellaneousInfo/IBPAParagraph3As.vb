' Narrows IBusinessObjectCollection to IBPAParagraph3A items with typed indexing, creation, adding
' and removal.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph3As
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph3A

		Function CreateNew() As IBPAParagraph3A
		Function AddNew() As IBPAParagraph3A
		Function Add(ByVal Item As IBPAParagraph3A) As Integer
		Sub Remove(ByVal Item As IBPAParagraph3A)
		''' <summary>
		''' Fill's ten parameters do not follow the item's property order, since
		''' SecondaryDescription comes second, so positional calls must match this signature; named
		''' arguments avoid swapping two strings.
		''' </summary>
		Sub Fill(ByVal OrganizationId As String, ByVal SecondaryDescription As String, ByVal OrganizationUnitId As String, ByVal Publication As String, ByVal StatementDate As Date, ByVal IssueSeq As Long, ByVal PrimaryCodeDescription As String, ByVal IssueDate As Date, ByVal PrimaryDescription As String, ByVal SecondaryCodeDescription As String)
	End Interface
End Namespace
