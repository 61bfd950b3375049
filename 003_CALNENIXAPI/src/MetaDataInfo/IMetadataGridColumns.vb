' Declares the indexed collection typed by IMetadataFormControl.GridColumns. Fill takes form name,
' control name, control index, parent form, a column name and SubmittedFlag.
Imports CALNENIX.API.Core

Namespace MetaDataInfo

Partial Public Interface IMetadataGridColumns
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataGridColumn
    Function CreateNew() As IMetadataGridColumn
    Function AddNew() As IMetadataGridColumn
    Function Add(ByVal Item As IMetadataGridColumn) As Integer
    Sub Remove(ByVal Item As IMetadataGridColumn)
    Sub Fill(ByVal FormName As String, ByVal ControlName As String, ByVal ControlIndex As Integer, ByVal ParentForm As String, ByVal ColumnName As String, ByVal SubmittedFlag As Boolean)

End Interface

End Namespace
