' Declares a typed list of event detail rows and the row itself. A row carries the organization,
' unit, subsystem and event code of an event. It also holds reference fields such as order and
' line, customer, product, voucher, address history, reporting job and AR transaction. Three
' Boolean flags mark processed, activity created and email created.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationEventDetails
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Int32) As IApplicationEventDetail
        Overloads Function CreateNew() As IApplicationEventDetail
        Shadows Function AddNew() As IApplicationEventDetail
        Function Add(ByVal Item As IApplicationEventDetail) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEventDetail)
        ''' <summary>
        ''' The list is filled by ApplicationEventDetailId alone, so the reference fields play no
        ''' part in loading through this overload.
        ''' </summary>
        Overloads Sub Fill(ByVal ApplicationEventDetailId As Long)
    End Interface

    Public Interface IApplicationEventDetail
        Inherits IBusinessObject

        Property ApplicationEventDetailId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property Subsystem As String
        Property EventCode As Core.ICode
        Property EventCodeString As String

        ''' <summary>
        ''' OrderNumber and MasterCustomerId are Strings, and OrderLineNumber and SubCustomerId are
        ''' Integers. The other reference ids below are Long.
        ''' </summary>
        Property OrderNumber As String
        Property OrderLineNumber As Integer
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property ProductId As Long
        Property VoucherNumber As Long
        Property CustomerAddressHistoryId As Long
        Property ReportingJobId As Long
        Property ARTransactionNumber As Long
        Property SubIssueFulfillmentId As Long
        Property MarketingMailDetailId As Long
        Property ExhibitionBoothRequestId As Long
        Property CustomerCommHistoryId As Long

        Property ProcessedFlag As Boolean
        Property ActivityCreatedFlag As Boolean
        Property EmailCreatedFlag As Boolean

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' CertificationCode and RequirementId come as ICode-plus-String pairs, unlike the numeric
        ''' references above.
        ''' </summary>
        Property CertificationCode As Core.ICode
        Property CertificationCodeString As String
        Property RequirementId As Core.ICode
        Property RequirementIdString As String

        Property RegistrationDate As DateTime
        Property CreditCardReqAnswerId As Long

        Property TranscriptCustomerTranscriptId As Long
    End Interface

End Namespace
