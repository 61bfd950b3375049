' Declares per-control rules for a screen section: separate required and locked flags for add and
' for edit, named by application, section and control, with read-only audit values.
Namespace MetaDataInfo
Partial Public Interface IMetaDataRequiredField
    Inherits CALNENIX.API.Core.IBusinessObject
    Property Application() As String
    Property SectionName() As String
    Property ControlName() As String
    Property AssocLabelName() As String

    Property RequiredForAddFlag() As Boolean
    Property RequiredForEditFlag() As Boolean
    Property LockedForAddFlag() As Boolean
    Property LockedForEditFlag() As Boolean

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long


End Interface

End Namespace
