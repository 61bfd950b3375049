' Declares the indexed collection of required-field rules. Fill takes the application, section and
' control names that IMetaDataRequiredField exposes as properties.
Namespace MetaDataInfo
Partial Public Interface IMetaDataRequiredFields
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetaDataRequiredField
    Function CreateNew() As IMetaDataRequiredField
    Function AddNew() As IMetaDataRequiredField
    Function Add(ByVal Item As IMetaDataRequiredField) As Integer
    Sub Remove(ByVal Item As IMetaDataRequiredField)
    Sub Fill(ByVal Application As String, ByVal SectionName As String, ByVal ControlName As String)

End Interface

End Namespace
