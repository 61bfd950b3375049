' Declares a typed collection of IApplicationMetadataView objects whose members redeclare the base
' collection operations with the view type. Its Fill selects by application and view name, the two
' key properties of the view object.
Namespace ApplicationInfo
    '------------------------------------------------------------------------------
    ''' <Summary>
    ''' Represents a collection of IApplicationMetadataView(s).
    ''' </Summary>
    '------------------------------------------------------------------------------
    Public Interface IApplicationMetadatasView
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationMetadataView
        Overloads Function CreateNew() As IApplicationMetadataView
        Overloads Function AddNew() As IApplicationMetadataView
        Overloads Function Add(ByVal Item As IApplicationMetadataView) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationMetadataView)
        Overloads Sub Fill(ByVal Application As String, ByVal ViewName As String)
    End Interface
End Namespace
