' Declares the indexed collection of form metadata, the type returned by IMetadataTable.Forms. Its
' Fill takes only a form name and SubmittedFlag.
Imports CALNENIX.API.Core

Namespace MetaDataInfo

Partial Public Interface IMetadataForms
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataForm
    Function CreateNew() As IMetadataForm
    Function AddNew() As IMetadataForm
    Function Add(ByVal Item As IMetadataForm) As Integer
    Sub Remove(ByVal Item As IMetadataForm)
    Sub Fill(ByVal FormName As String, ByVal SubmittedFlag As Boolean)

End Interface

End Namespace
