' Declares a read-only row that pairs a household member with one customer relationship: the
' member's ids and name, the relationship id, type, codes and their descriptions, the related
' name, and a date range with ActiveFlag.
Imports CALNENIX.API.Core

Namespace CustomerInfo

	Public Interface ICustomerHouseholdMemberRelationshipView
		Inherits IBusinessObject

#Region " Entity Properties "
		ReadOnly Property CustomerHouseholdId As String
		''' <summary>
		''' CustomerHouseholdMemberId and SubCustomerId are String here, while
		''' ICustomerHouseholdMember types them as Long and Integer, so matching the two needs a
		''' conversion.
		''' </summary>
		ReadOnly Property CustomerHouseholdMemberId As String
		ReadOnly Property MasterCustomerId As String
		ReadOnly Property SubCustomerId As String
		ReadOnly Property LastFirstName As String
		ReadOnly Property CustomerRelationshipId As String
		ReadOnly Property RelationshipTypeDescription As String
		ReadOnly Property RelationshipCodeDescription As String
		ReadOnly Property ReciprocalCodeDescription As String
		ReadOnly Property RelatedName As String
		ReadOnly Property BeginDate As Date
		ReadOnly Property EndDate As Date
		ReadOnly Property ActiveFlag As Boolean
		ReadOnly Property RelationshipCode As String
		ReadOnly Property ReciprocalCode As String
		ReadOnly Property RelationshipType As ICode
		ReadOnly Property RelationshipTypeString As String

#End Region

	End Interface
End Namespace
