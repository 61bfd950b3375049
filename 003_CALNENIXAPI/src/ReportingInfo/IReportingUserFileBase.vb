' Contract for a file definition tied to an application and setup code without organization
' fields, holding the same print settings as IReportingUserFile.
Imports Microsoft.VisualBasic
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserFileBase
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    Property Application() As String
    ''' <summary>
    ''' SetupCode is an ICode with SetupCodeString beside it, and nothing here keeps the two in
    ''' step.
    ''' </summary>
    Property SetupCode() As ICode
    Property SetupCodeString() As String
    Property FileSeq() As Integer
    Property FileTypeCode() As ICode
    Property FileTypeCodeString() As String
    Property FileName() As String
    Property FileLocation() As String
    Property PrinterName() As String
    Property PrintStyleCode() As ICode
    Property PrintStyleCodeString() As String
    Property PrintFlag() As Boolean
    ''' <summary>
    ''' Copies is a Decimal here but an Integer on IReportingUserFile and IReportingJobFile, so
    ''' moving a value between them is a narrowing conversion under Option Strict.
    ''' </summary>
    Property Copies() As Decimal
    Property DeleteFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

#End Region

#Region " Methods "

#End Region

End Interface
End Namespace
