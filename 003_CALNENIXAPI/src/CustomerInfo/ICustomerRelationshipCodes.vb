' Typed collection contract for ICustomerRelationshipCode entries. Unlike most sibling
' collections, its Fill takes three String keys (RelationshipType, RelationshipCode and
' ReciprocalCode) instead of one numeric id, matching the String fields on the item.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerRelationshipCodes
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerRelationshipCode
        Function CreateNew() As ICustomerRelationshipCode
        Function AddNew() As ICustomerRelationshipCode
        Function Add(ByVal Item As ICustomerRelationshipCode) As Integer
        Sub Remove(ByVal Item As ICustomerRelationshipCode)
        Overloads Sub Fill(ByVal RelationshipType As String, ByVal RelationshipCode As String, ByVal ReciprocalCode As String)
    End Interface
End Namespace
