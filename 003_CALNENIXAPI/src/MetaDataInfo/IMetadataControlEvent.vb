' Declares one script attached to a form control event. It carries the form name, control name,
' control index, parent form and event code, with read-only audit values and a submitted flag.
Namespace MetaDataInfo

Partial Public Interface IMetadataControlEvent
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FormName() As String
    Property ControlName() As String
    Property ControlIndex() As Integer
    Property ParentForm() As String
    Property ControleventCode() As String
    Property EventScript() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    Property SubmittedFlag() As Boolean

End Interface

End Namespace
