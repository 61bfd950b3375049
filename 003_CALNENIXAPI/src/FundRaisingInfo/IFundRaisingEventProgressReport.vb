' Declares one progress report for an event detail. It holds the report and template ids, a name,
' two merge texts and a registration URL, plus read-only audit fields and links to the template
' collection and the event detail.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventProgressReport
        Inherits IBusinessObject
#Region " Properties "

        Property FundRaisingEventProgressReportId() As Long

        Property FundRaisingEventProgressReportTemplateId() As Long

        Property FundRaisingEventDetailId() As Long

        Property ReportName() As String

        Property MergeText1() As String

        Property MergeText2() As String

        Property RegistrationUrl() As String

        ReadOnly Property ProgressReportTemplates() As IFundRaisingEventProgressReportTemplates

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property FundRaisingEventInfo() As IFundRaisingEventDetail

#End Region 'Properties

    End Interface

End Namespace
