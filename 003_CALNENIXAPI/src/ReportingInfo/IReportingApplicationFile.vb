' Declares one file entry of a reporting application, keyed by Application and FileSeq. It holds
' the file name, file type and print style codes (each with a String twin) and read-only audit
' fields.
Namespace ReportingInfo
''' <summary>
''' Interface for the Reporting Application File Business Object.
''' </summary>
Public Interface IReportingApplicationFile
    Inherits CALNENIX.API.Core.IBusinessObject

    Property Application() As String

    Property FileSeq() As Integer

    Property FileName() As String

    Property FileTypeCode() As CALNENIX.API.Core.ICode

    Property FileTypeCodeString() As String

    Property PrintStyleCode() As CALNENIX.API.Core.ICode

    Property PrintStyleCodeString() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    ''' <summary>
    ''' IReportingApplication lists this type through ApplicationFiles, so the two contracts
    ''' reference each other.
    ''' </summary>
    ReadOnly Property ApplicationInfo() As CALNENIX.API.ReportingInfo.IReportingApplication

End Interface
End Namespace
