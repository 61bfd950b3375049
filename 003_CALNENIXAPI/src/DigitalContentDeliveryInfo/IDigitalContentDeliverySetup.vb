Option Strict On

Imports System
Imports CALNENIX.API.Core

Namespace DigitalContentDeliveryInfo
    Partial Public Interface IDigitalContentDeliverySetup
        Inherits IBusinessObject

#Region " Properties "

        Property FileId() As Long        'PK
        Property ProductId() As Long        'PK
        Property FileName() As String
        Property DocumentTitle() As String
        Property Description() As String
        Property ValidFrom() As Date
        Property ValidTo() As Date
        ''' <summary>
        ''' LimitedDownloadsFlag is a Boolean and DownloadsAllowed a separate Long, so the count is
        ''' stored apart from the flag.
        ''' </summary>
        Property LimitedDownloadsFlag() As Boolean
        Property DownloadsAllowed() As Long
        Property DisplayCopyrightFlag() As Boolean
        Property CopyrightText() As String
        ''' <summary>
        ''' The allowance is a bare Integer whose unit comes from TimeToDownloadUnitCode, so the
        ''' number alone does not fix a duration.
        ''' </summary>
        Property AllowedTimeToDownload() As Integer
        Property TimeToDownloadUnitCode() As ICode
        Property TimeToDownloadUnitCodeString() As String
        Property IsFileUploadRequired() As Boolean 'not database field
        Property FilePath() As String 'not database field

        Property DisplayCopyrightAccessFlag() As Boolean
        Property AccessDownloadFlag() As Boolean
        Property AccessViewFlag() As Boolean
        Property DisplayWatermarkFlag() As Boolean
        Property ContentSourceCode() As ICode
        ''' <summary>
        ''' Visual Basic keywords are case-insensitive, so the lowercase keyword declares a member
        ''' exactly like the others.
        ''' </summary>
        property ContentSourceCodeString As String
        ''' <summary>
        ''' ContentSize is a String, unlike the Decimal FileSize on IDigitalContentDeliverySendLog.
        ''' </summary>
        Property ContentSize() As String
        Property ContentTypeCode() As ICode
        Property ContentTypeCodeString() As String
        Property WatermarkText() As String
        Property AllowPrintFlag() As Boolean

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct

#End Region

    End Interface
End Namespace
