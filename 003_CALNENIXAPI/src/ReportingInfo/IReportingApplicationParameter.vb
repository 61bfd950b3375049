' Contract describing one parameter that an application accepts, covering its name, caption,
' display order, help, default value, data type, size, control types and case conversion, along
' with a list query and read-only, required, multi-select and spell-check flags.
Namespace ReportingInfo
Public Interface IReportingApplicationParameter
    Inherits CALNENIX.API.Core.IBusinessObject

    Property Application() As String
    Property ParameterName() As String
    Property ParamCaption() As String
    Property DisplayOrder() As Integer
    Property HelpText() As String
    Property DefaultValue() As String
    ''' <summary>
    ''' Each ICode property here has a String twin (DatatypeCode and DatatypeCodeString, and so on),
    ''' and nothing in the interface keeps the two members of a pair in step.
    ''' </summary>
    Property DatatypeCode() As CALNENIX.API.Core.ICode
    Property DatatypeCodeString() As String
    Property ParamSizeCode() As CALNENIX.API.Core.ICode
    Property ParamSizeCodeString() As String
    Property ParamLength() As Integer
    Property ControltypeCode() As CALNENIX.API.Core.ICode
    Property ControltypeCodeString() As String
    Property ConvertCaseCode() As CALNENIX.API.Core.ICode
    Property ConvertCaseCodeString() As String
    ''' <summary>
    ''' ListSql is writable here, while IReportingUserParameter exposes ListSQL as read-only.
    ''' </summary>
    Property ListSql() As String
    Property AdvancedParamFlag() As Boolean
    Property SpellCheckFlag() As Boolean
    Property MultiSelectFlag() As Boolean
    Property DatafieldName() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property ReadOnlyFlag() As Boolean
    Property RequiredFlag() As Boolean
    Property APIPropertyName() As String
    Property WebClientControlTypeCode() As CALNENIX.API.Core.ICode
    Property WebClientControlTypeCodeString() As String

End Interface
End Namespace
