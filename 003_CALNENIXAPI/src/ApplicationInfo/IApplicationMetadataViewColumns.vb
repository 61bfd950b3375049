' Declares a typed collection of IApplicationMetadataViewColumn objects, the type that
' IApplicationMetadataView returns from Columns.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '------------------------------------------------------------------------------
    ''' <Summary>
    ''' Represents a collection of IApplicationMetadataViewColumn(s).
    ''' </Summary>
    '------------------------------------------------------------------------------
    Public Interface IApplicationMetadataViewColumns
        Inherits IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationMetadataViewColumn
        Overloads Function CreateNew() As IApplicationMetadataViewColumn
        Overloads Function AddNew() As IApplicationMetadataViewColumn
        Overloads Function Add(ByVal Item As IApplicationMetadataViewColumn) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationMetadataViewColumn)
        ''' <summary>
        ''' Fill selects by application, view name and column key. IApplicationMetadatasView.Fill
        ''' takes only the first two, which are the keys of the owning view.
        ''' </summary>
        Overloads Sub Fill(ByVal Application As String, ByVal ViewName As String, ByVal ColumnKey As String)
    End Interface
End Namespace
