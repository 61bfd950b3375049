' Declares a progress report template with a name and description, an availability window given by
' two Date properties, and active and national flags. It also holds a chapter identified by a
' master id String and a sub id Integer, two default merge texts and a template type code pair.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventProgressReportTemplate
        Inherits IBusinessObject

#Region " Properties "

        Property FundRaisingEventProgressReportTemplateId() As Long

        Property TemplateName() As String

        Property TemplateDescription() As String

        ''' <summary>
        ''' Both window bounds are Date, a value type, so assigning Nothing stores the type's
        ''' default value rather than a null.
        ''' </summary>
        Property AvailableBeginDate() As Date

        Property AvailalbeEndDate() As Date

        Property ActiveFlag() As Boolean

        Property NationalFlag() As Boolean

        Property ChapterMasterCustomerId() As String

        Property ChapterSubCustomerId() As Integer

        Property DefaultMergeText1() As String

        Property DefaultMergeText2() As String

        Property TemplateTypeCode As ICode

        Property TemplateTypeCodeString() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

#End Region 'Properties

    End Interface

End Namespace
