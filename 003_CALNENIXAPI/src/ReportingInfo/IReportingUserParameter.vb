' Contract for one application parameter set per organization and unit under a setup code, with a
' default value, help text, a prompt flag, read-only audit fields, list SQL, a display order and
' the application's parameter definitions.
Namespace ReportingInfo
Public Interface IReportingUserParameter
    Inherits CALNENIX.API.Core.IBusinessObject

    Property Application() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property ParameterName() As String
    Property DefaultValue() As String
    Property HelpText() As String
    Property PromptFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property SetupCode() As String
    ''' <summary>
    ''' ApplicationParameters returns the whole IReportingApplicationParameters collection, not a
    ''' single definition.
    ''' </summary>
    ReadOnly Property ApplicationParameters() As IReportingApplicationParameters
    ReadOnly Property ListSQL() As String
    ReadOnly Property DisplayOrder() As Integer

End Interface
End Namespace
