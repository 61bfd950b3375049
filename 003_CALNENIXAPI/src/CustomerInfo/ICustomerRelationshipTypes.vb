' Typed collection contract for ICustomerRelationshipType entries, filled by a RelationshipType
' String. ICustomerRelationship.AllRelationshipTypes returns this type.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerRelationshipTypes
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerRelationshipType
        Function CreateNew() As ICustomerRelationshipType
        Function AddNew() As ICustomerRelationshipType
        Function Add(ByVal Item As ICustomerRelationshipType) As Integer
        Sub Remove(ByVal Item As ICustomerRelationshipType)
        Overloads Sub Fill(ByVal RelationshipType As String)
    End Interface
End Namespace
