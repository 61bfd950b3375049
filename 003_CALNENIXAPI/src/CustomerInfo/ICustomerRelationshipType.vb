' Describes one relationship type as a String key, with display order, hierarchical, employment,
' system, active and sphere-of-influence flags, a ForRecordType string, a description and
' read-only audit values.
Imports CALNENIX.API.Core


Namespace CustomerInfo
    Public Interface ICustomerRelationshipType
        Inherits IBusinessObject

        Property RelationshipType() As String
        Property DisplayOrder() As Integer
        Property HierarchicalFlag() As Boolean
        Property EmploymentFlag() As Boolean
        Property ForRecordType() As String
        Property ActiveFlag() As Boolean
        Property Description() As String
        Property SystemFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Codes is ReadOnly and returns ICustomerRelationshipCodes, so a type's codes are reached
        ''' as a collection and cannot be assigned.
        ''' </summary>
        ReadOnly Property Codes() As ICustomerRelationshipCodes
        Property FndSphereOfInfluenceFlag As Boolean
    End Interface
End Namespace
