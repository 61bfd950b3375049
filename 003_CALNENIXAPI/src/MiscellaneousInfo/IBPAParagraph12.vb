' Business object for paragraph 12 counts of one statement issue: Decimal columns under the Qnp,
' Qp and Nq prefixes, plus identifying values and audit stamps.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph12
		Inherits IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Publication() As String
		Property StatementDate() As Date
		Property IssueSeq() As Long
		Property IssueDate() As Date
		''' <summary>
		''' JobId is Decimal here but Long on the other paragraph interfaces; Long widens to Decimal
		''' implicitly, whereas copying this value into a Long needs an explicit conversion under
		''' Option Strict, which rounds any fraction and overflows beyond the Long range.
		''' </summary>
		Property JobId() As Decimal
		Property QnpRemovals() As Decimal
		Property QnpAdditions() As Decimal
		Property QnpIndividual() As Decimal
		Property QnpMemberBenefit() As Decimal
		Property QnpMulticopySameaddress() As Decimal
		Property QnpSinglecopy() As Decimal
		Property QpRemovals() As Decimal
		Property QpAdditions() As Decimal
		Property QpIndividual() As Decimal
		Property QpSponsoredIndividually() As Decimal
		Property QpMemberBenefit() As Decimal
		Property QpMulticopySameaddress() As Decimal
		Property QpSinglecopy() As Decimal
		Property NqAdvertiserAgency() As Decimal
		Property NqRotatedOccasional() As Decimal
		Property NqTradeshowConvention() As Decimal
		Property NqAllOthers() As Decimal
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long

	End Interface
End Namespace
