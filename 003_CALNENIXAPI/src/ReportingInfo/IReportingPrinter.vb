' Contract for a named printer with a UNC path, an active flag and read-only audit fields, plus
' read-only IReportingUserFiles and IReportingUserSetupList collections.
Namespace ReportingInfo
Public Interface IReportingPrinter
    Inherits CALNENIX.API.Core.IBusinessObject

    Property PrinterName() As String
    Property PrinterUncPath() As String
    Property ActiveFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property UserFiles() As IReportingUserFiles
    ReadOnly Property UserSetupList() As IReportingUserSetupList

End Interface
End Namespace
