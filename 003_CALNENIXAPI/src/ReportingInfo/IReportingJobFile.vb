' Contract for one file attached to a job through ReportingJobId and FileSeq, with a file type, a
' name, a printer, a print style, a copy count, print and delete flags, and an Integer BOJobId.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingJobFile
    Inherits CALNENIX.API.Core.IBusinessObject


    Property FileSeq() As Integer
    Property ReportingJobId() As Long
    Property FileTypeCode() As ICode
    Property FileTypeCodeString() As String
    Property FileName() As String
    Property PrinterName() As String
    Property PrintStyleCode() As ICode
    Property PrintStyleCodeString() As String
    Property PrintFlag() As Boolean
    Property Copies() As Integer
    Property DeleteFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    Property BOJobId() As Integer

End Interface
End Namespace
