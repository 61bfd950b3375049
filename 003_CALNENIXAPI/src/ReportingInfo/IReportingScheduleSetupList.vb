' Typed collection of IReportingScheduleSetup items, reached from
' IReportingUserSetup.ScheduleSetupList.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingScheduleSetupList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    ''' <summary>
    ''' Default lets schedules(i) stand for schedules.Item(i).
    ''' </summary>
    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingScheduleSetup
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingScheduleSetup
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingScheduleSetup
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingScheduleSetup) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingScheduleSetup)
    ''' <summary>
    ''' Fill takes only the Long ReportingScheduleSetupId, which matches the item's own id property.
    ''' </summary>
    Sub Fill(ByVal ReportingScheduleSetupId As Long)


End Interface
End Namespace
