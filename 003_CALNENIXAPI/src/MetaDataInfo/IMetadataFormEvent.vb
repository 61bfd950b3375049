' Declares one form-level event script. It names the form, its parent form and the event code,
' which is given both as an ICode and as a String, with read-only audit values.
Imports CALNENIX.API.Core

Namespace MetaDataInfo

Partial Public Interface IMetadataFormEvent
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FormName() As String
    Property ParentForm() As String
    Property FormeventCode() As CALNENIX.API.Core.ICode
    Property FormeventCodeString() As String
    Property EventScript() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    Property SubmittedFlag() As Boolean

End Interface

End Namespace
