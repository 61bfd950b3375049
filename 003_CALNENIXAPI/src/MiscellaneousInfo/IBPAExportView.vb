' Read-only aggregate for one publication statement issue, bundling its identifying values, a
' child collection per paragraph, several view lists and two lookups that return a DataSet for a
' type string. Every property is read-only, so callers work with the returned collections rather
' than replacing them.
Imports CALNENIX.API.Core
Imports CALNENIX.API.SubscriptionInfo

Namespace MiscellaneousInfo
	Public Interface IBPAExportView
		Inherits IBusinessObject

		ReadOnly Property OrganizationId() As String
		ReadOnly Property OrganizationUnitId() As String
		ReadOnly Property Publication() As String
		ReadOnly Property StatementDate() As Date
		ReadOnly Property IssueSeq() As Long
		ReadOnly Property IssueDate() As Date
		''' <summary>
		''' Each paragraph collection here is typed by its own collection interface, so an item from
		''' one paragraph cannot be added to another's collection.
		''' </summary>
		ReadOnly Property BPAParagraph12s() As IBPAParagraph12S
		ReadOnly Property BPAParagraph3As() As IBPAParagraph3As
		ReadOnly Property BPAParagraph3Bs() As IBPAParagraph3Bs
		ReadOnly Property BPAParagraph3Cs() As IBPAParagraph3Cs
		ReadOnly Property BPAParagraph4s() As IBPAParagraph4S
		ReadOnly Property BPAParagraph5s() As IBPAParagraph5S
		ReadOnly Property BPAParagraph6s() As IBPAParagraph6S
		ReadOnly Property BPAParagraph8s() As IBPAParagraph8S
		ReadOnly Property BPAParagraph9s() As IBPAParagraph9S
		ReadOnly Property BPAParagraph10s() As IBPAParagraph10s
		''' <summary>
		''' This list comes from the imported SubscriptionInfo namespace; the other lists are
		''' MiscellaneousInfo types.
		''' </summary>
		ReadOnly Property SubscriptionAuditViewList() As ISubscriptionAuditViewList
		ReadOnly Property BPAParagraph91ViewList() As IBPAParagraph91ViewList
		ReadOnly Property BPAParagraph92ViewList() As IBPAParagraph92ViewList
		ReadOnly Property BPAParagraph93ViewList() As IBPAParagraph93ViewList
		ReadOnly Property BPAParagraph94ViewList() As IBPAParagraph94ViewList
		ReadOnly Property BPAParagraph3A1ViewList() As IBPAParagraph3A1ViewList
		''' <summary>
		''' Both lookups take a type string and return a DataSet, not business objects.
		''' </summary>
		Function GetTypeDetails(ByVal Type As String) As DataSet
		Function GetCodeDetails(ByVal Type As String) As DataSet

	End Interface
End Namespace
