' Declares an indexed collection of IMetadataQueryView items, loaded by Fill from a single view
' name.
Namespace MetaDataInfo

Partial Public Interface IMetadataQuerysView
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataQueryView
    Function CreateNew() As IMetadataQueryView
    Function AddNew() As IMetadataQueryView
    Function Add(ByVal Item As IMetadataQueryView) As Integer
    Sub Remove(ByVal Item As IMetadataQueryView)
    Sub Fill(ByVal ViewName As String)


End Interface

End Namespace
