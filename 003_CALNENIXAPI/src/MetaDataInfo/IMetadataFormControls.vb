' Declares the indexed collection of form controls. Fill takes form name, control name, control
' index, parent form and SubmittedFlag, the identifying values of IMetadataFormControl.
Imports CALNENIX.API.Core

Namespace MetaDataInfo

Partial Public Interface IMetadataFormControls
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataFormControl
    Function CreateNew() As IMetadataFormControl
    Function AddNew() As IMetadataFormControl
    Function Add(ByVal Item As IMetadataFormControl) As Integer
    Sub Remove(ByVal Item As IMetadataFormControl)
    Sub Fill(ByVal FormName As String, ByVal ControlName As String, ByVal ControlIndex As Integer, ByVal ParentForm As String, ByVal SubmittedFlag As Boolean)

End Interface

End Namespace
