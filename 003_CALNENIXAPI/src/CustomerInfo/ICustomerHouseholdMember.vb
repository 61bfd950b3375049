' Declares one customer's membership in a household: the household id, the customer's master and
' sub ids, a coded role, a begin and end date with a read-only ActiveFlag, and relationship codes
' to the head of household. Its Long CustomerHouseholdMemberId is the key that
' ICustomerHouseholdMembers.Fill and the household's MakeHeadOfHousehold and RemoveMember take.
Imports CALNENIX.API.Core

Namespace CustomerInfo

	Public Interface ICustomerHouseholdMember
		Inherits IBusinessObject

#Region " Entity Properties "

		Property CustomerHouseholdMemberId As Long
		Property CustomerHouseholdId As String
		Property MasterCustomerId As String
		Property SubCustomerId As Integer
		Property HouseholdRoleCode As ICode
		Property HouseholdRoleCodeString As String
		Property BeginDate As Date
		Property EndDate As Date
		ReadOnly Property ActiveFlag As Boolean
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As Date
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As Date
		ReadOnly Property ConcurrencyId As Long

#End Region

#Region " Related Objects "

		ReadOnly Property CustomerInfo As ICustomer
		ReadOnly Property MemberName As String

		Property RelationshipToHOHCode As String
		Property ReciprocalCode As String

		Sub InactivateMember()

		''' <summary>
		''' Age is a String here, and AgeYear gives the Integer form.
		''' </summary>
		ReadOnly Property Age As String
		ReadOnly Property CustomerInactiveStatusCodeDesc As String
		ReadOnly Property MemberRoleDisplayOrder As Integer
		ReadOnly Property AgeYear As Integer

#End Region

	End Interface
End Namespace
