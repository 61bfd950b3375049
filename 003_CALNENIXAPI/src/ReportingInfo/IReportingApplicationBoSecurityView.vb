Namespace ReportingInfo
''' <summary>
''' Interface for the Reporting Application Business Object.
''' </summary>
Public Interface IReportingApplicationBoSecurityView
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' All four members are ReadOnly, unlike the matching settable ones on IReportingApplication.
    ''' </summary>
    ReadOnly Property Application() As String

    ReadOnly Property ProgramName() As String

    ReadOnly Property SubmitTypeCode() As CALNENIX.API.Core.ICode

    ReadOnly Property SubmitTypeCodeString() As String

End Interface
End Namespace
