' Describes one relationship code tagged with a RelationshipType string. It holds the code and its
' reciprocal code as plain Strings with their descriptions, plus display order, active, tree and
' parent flags and read-only audit values. ICustomerRelationshipCodes fills lists of these by
' type, code and reciprocal code.
Imports CALNENIX.API.Core


Namespace CustomerInfo
    Public Interface ICustomerRelationshipCode
        Inherits IBusinessObject

        Property RelationshipType() As String
        Property ActiveFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property DisplayOrder() As Integer
        Property RelationshipCode() As String
        Property ReciprocalCode() As String
        Property IncludeInHierarchicalTreeFlag As Boolean
        Property RelationshipCodeIsParentCodeFlag As Boolean
        Property RelationshipCodeDescription As String
        Property ReciprocalCodeDescription As String
    End Interface
End Namespace
