' Contract for a parameter default tied to an application and setup code without organization
' fields, with help text, a prompt flag and read-only audit fields.
Imports Microsoft.VisualBasic
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserParameterBase
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    Property Application() As String
    ''' <summary>
    ''' Unlike on IReportingUserParameter, SetupCode here is an ICode with a String twin rather than
    ''' a plain String.
    ''' </summary>
    Property SetupCode() As ICode
    Property SetupCodeString() As String
    Property ParameterName() As String
    Property DefaultValue() As String
    Property HelpText() As String
    Property PromptFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

#End Region

#Region " Methods "

#End Region

End Interface
End Namespace
