Imports CALNENIX.Enumerations

Namespace Core

    ''' <summary>
    ''' One business object: a row of its collection's table, with the validation issues raised on it.
    ''' </summary>
    Public Interface IBusinessObject

        ReadOnly Property Guid() As System.Guid
        ReadOnly Property ObjectState() As BusinessObjectState
        ReadOnly Property ValidationIssues() As Validation.IIssuesCollection
        ReadOnly Property ParentObject() As IBusinessObject
        ReadOnly Property Container() As IBusinessObjectCollection
        ReadOnly Property SourceRow() As DataRow
        ''' <summary>
        ''' The values of the key properties joined by "|".
        ''' </summary>
        ReadOnly Property UniqueKey() As String

        Function GetPropertyValue(ByVal PropertyName As String) As Object
        Function GetCollection(ByVal NamespaceName As NamespaceEnum, ByVal CollectionName As String) As IBusinessObjectCollection

    End Interface

End Namespace
