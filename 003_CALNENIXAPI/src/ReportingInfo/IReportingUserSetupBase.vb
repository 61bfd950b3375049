' Contract for a setup tied to an application and setup code without organization fields, holding
' a printer, a description, a priority, a queue, parent links and flags, plus read-only file and
' parameter base collections.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserSetupBase
    Inherits CALNENIX.API.Core.IBusinessObject


#Region " Properties "

    Property Application() As String
    Property SetupCode() As ICode
    Property SetupCodeString() As String
    ''' <summary>
    ''' PrinterName and ParentApplication are plain Strings here, while IReportingUserSetup exposes
    ''' both as an ICode with a String twin, and SetupCode is the reverse, an ICode here and a
    ''' String there.
    ''' </summary>
    Property PrinterName() As String
    Property Description() As String
    Property HelpText() As String
    Property JobPriority() As Integer
    Property JobQueue() As ICode
    Property JobQueueString() As String
    Property ParentApplication() As String
    Property ParentSetupCode() As ICode
    Property ParentSetupCodeString() As String
    Property LinkActiveFlag() As Boolean
    Property PublicFlag() As Boolean
    Property PurgeJobFlag() As Boolean
    Property DefaultFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property FileBases() As IReportingUserFileBases
    ReadOnly Property ParameterBases() As IReportingUserParameterBases

#End Region

#Region " Methods "

#End Region

End Interface
End Namespace
