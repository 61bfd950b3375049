' Declares the metadata of one form: caption, table, width and height, system and submitted flags,
' read-only audit values and form-level events.
Namespace MetaDataInfo

Partial Public Interface IMetadataForm
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FormName() As String
    Property FormCaption() As String
    Property SystemFlag() As Boolean
    Property TableName() As String
    Property FormWidth() As Integer
    Property FormHeight() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    Property SubmittedFlag() As Boolean
    ''' <summary>
    ''' FormModifiedFlag is separate from SubmittedFlag, so each can be set on its own.
    ''' </summary>
    Property FormModifiedFlag() As Boolean
    ' Retrieves the form level events.
    ReadOnly Property Events() As IMetadataFormEvents

End Interface

End Namespace
