' Declares the indexed collection of control events. Fill takes the same form, control, index,
' parent form and event code values as IMetadataControlEvent, with the event code as a plain
' String, plus SubmittedFlag.
Namespace MetaDataInfo

Partial Public Interface IMetadataControlEvents
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataControlEvent
    Function CreateNew() As IMetadataControlEvent
    Function AddNew() As IMetadataControlEvent
    Function Add(ByVal Item As IMetadataControlEvent) As Integer
    Sub Remove(ByVal Item As IMetadataControlEvent)
    Sub Fill(ByVal FormName As String, ByVal ControlName As String, ByVal ControlIndex As Integer, ByVal ParentForm As String, ByVal ControleventCode As String, ByVal SubmittedFlag As Boolean)

End Interface

End Namespace
