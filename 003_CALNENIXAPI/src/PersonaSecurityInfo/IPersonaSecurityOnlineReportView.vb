Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can provide a read-only view of the ONLINE_REPORT table.
''' </summary>
Public Interface IPersonaSecurityOnlineReportView
    Inherits CALNENIX.API.Core.IBusinessObject


    ReadOnly Property ReportId() As String

    ReadOnly Property Description() As String

    ReadOnly Property ScreenLinked() As String

    ReadOnly Property ReportCategoryCode() As Core.ICode

    ReadOnly Property ReportCategoryCodeString() As String


    ReadOnly Property ActiveFlag() As Boolean

    ''' <summary>
    ''' VisibleInUITaskbar is a String, not a Boolean like ActiveFlag, so callers must compare it as
    ''' text.
    ''' </summary>
    ReadOnly Property VisibleInUITaskbar() As String
End Interface
End Namespace
