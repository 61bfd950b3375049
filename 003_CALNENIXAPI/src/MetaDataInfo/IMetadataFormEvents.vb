' Declares the indexed collection typed by IMetadataForm.Events. Fill takes the form name, parent
' form, the event code as a String, and SubmittedFlag.
Imports CALNENIX.API.Core

Namespace MetaDataInfo

Partial Public Interface IMetadataFormEvents
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataFormEvent
    Function CreateNew() As IMetadataFormEvent
    Function AddNew() As IMetadataFormEvent
    Function Add(ByVal Item As IMetadataFormEvent) As Integer
    Sub Remove(ByVal Item As IMetadataFormEvent)
    Sub Fill(ByVal FormName As String, ByVal ParentForm As String, ByVal FormeventCode As String, ByVal SubmittedFlag As Boolean)

End Interface

End Namespace
