' Declares the editable contract for one online report row, keyed by report id and application.
' Its audit fields are read-only. It links to the reporting and persona security application
' records and exposes a read-only view-permission flag.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the ONLINE_REPORT table.
''' </summary>
Public Interface IPersonaSecurityOnlineReport
    Inherits Core.IBusinessObject


    Property ReportId() As String

    Property Application() As String

    Property ActiveFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    ''' <summary>
    ''' The category comes in two forms, an ICode and its plain string, and both are writable.
    ''' </summary>
    Property ReportCategoryCode() As CALNENIX.API.Core.ICode
    Property ReportCategoryCodeString() As String

    ReadOnly Property ReportingApplication() As CALNENIX.API.ReportingInfo.IReportingApplication
    ReadOnly Property PSMApplication() As IPersonaSecurityApplication
    ReadOnly Property HasViewPermission() As Boolean

End Interface
End Namespace
