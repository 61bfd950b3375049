' Contract for a file definition under a setup code, scoped by application, organization and unit,
' with a sequence, a type, a name, a location, a printer, a print style, a copy count, print and
' delete flags, and audit fields.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserFile
    Inherits CALNENIX.API.Core.IBusinessObject

    Property Application() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property FileSeq() As Integer
    Property FileTypeCode() As ICode
    Property FileTypeCodeString() As String
    Property FileName() As String
    Property FileLocation() As String
    Property PrinterName() As String
    Property PrintStyleCode() As ICode
    Property PrintStyleCodeString() As String
    Property PrintFlag() As Boolean
    Property Copies() As Integer
    Property DeleteFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

    ''' <summary>
    ''' SetupCode is a plain String here, while IReportingUserFileBase exposes it as an ICode with a
    ''' String twin.
    ''' </summary>
    Property SetupCode() As String

End Interface
End Namespace
