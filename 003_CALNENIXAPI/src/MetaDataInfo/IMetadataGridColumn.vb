' Declares one column of a grid control. It is named by the same form, control, index and parent
' form values as IMetadataFormControl plus a column name, and carries caption, order, width,
' alignment and visibility.
Imports CALNENIX.API.Core

Namespace MetaDataInfo
Partial Public Interface IMetadataGridColumn
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FormName() As String
    Property ControlName() As String
    Property ControlIndex() As Integer
    Property ParentForm() As String
    Property ColumnName() As String
    Property ColumnCaption() As String
    Property DisplayOrder() As Integer
    Property DisplayWidth() As Integer
    Property AlignmentCode() As CALNENIX.API.Core.ICode
    Property AlignmentCodeString() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    Property SubmittedFlag() As Boolean
    Property VisibleFlag() As Boolean

End Interface
End Namespace
