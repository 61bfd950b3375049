Imports CALNENIX.API.Core
Imports CALNENIX.API.CommitteeInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo

Namespace CertificationInfo
''' <summary>
''' 1. Brief: This class is used to hold information about CalnenixCertificationCustomerCertifications
''' 2. Properties
''' List of Properties and their job
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     CertificationCode = Certification code
'''     CertificationCodeString = Certification code description
'''     MasterCustomerId= Master customer id
'''     SubCustomerId= Sub customer id
'''     RegistrationDate = Registration date
'''     ProductId= Product id
'''     ParentProduct = Parent product
'''     ProductCode = Product code
'''     Subsystem = Subsystem
'''     CertificationTypeCode = Certification type code
'''     CertificationTypeCodeString = Certification type description
'''     CertificationStatusCode = Certification status code
'''     CertificationStatusCodeString = Certification status description
'''     CertificationStatusDate = Certification status date
'''     CertificationCompletionDate = Certification completion date
'''     CertificationExpirationDate = Certification expiration date
'''     AddedBy = User id that added the object
'''     AddedOn = Added on date
'''     ChangedBy = User id that modified the object
'''     ChangedOn = Changed on date
'''     ConcurrencyId = Concurrency control id
'''     AdhocCommitteeFlag = Adhoc committee flag
'''     CommitteeMasterCustomer = Committee master customer
'''     CommitteeSubCustomer = Committee sub customer
'''     OrderNumber = Order number
'''     OrderLineNumber = Order line number
'''     ApprovedBy = Approved by
'''     Activities= Certification activities
'''     Committees= Certification committees
'''     Requirements= Certification requirements
'''     Product= Associated product
'''     ApplicationDate = Application date
'''     CertificationId= Certification id
'''     OrigCertificationId= Original certification id
'''     CertificationNumber = Certification number
'''     ProcessExpirationDate = Process expiration date
'''     TrnCusTranscriptId= Transcript id
'''     CertificationInfo= Certification Object
'''     CustomerInfo = Customer object
'''     CommitteeMembersList= Committee members list
'''     CommitteeLabelNameInfo = Committee Label Name Info.
'''     OrderDetail = Order detail
'''     CertificationStatusDescription = Certification Status Description.
'''     CertificationTypeDescription = Certification status description
'''     CommitteeInfo = Committee info object
'''     Orders = Certification orders
'''     CertificationCustomerCertificationInfo = Certification customer certification object
'''     CommitteeType = Committee type
'''     CommitteeTypeList = Contains committee type code
'''     CertificationCodeList = Certification code list
'''     ProcessGraceDate = Process grace date
'''     RelatedDocuments = Documents related to the customer certification
'''     RenewalInfo = Certification customer certification object
'''     EmployerMasterCustomerId= Employer master customer id
'''     EmployerSubCustomerId= Employer Sub customer Id
''' </summary>
''' <remarks></remarks>
Public Interface ICertificationCustomerCertification
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    ''' <summary>
    ''' CertificationCode, CertificationTypeCode and CertificationStatusCode each pair an ICode with
    ''' a settable String. The contract does not keep each pair in step.
    ''' </summary>
    Property CertificationCode As ICode
    Property CertificationCodeString As String
    Property MasterCustomerId As String
    Property SubCustomerId As Int32
    Property RegistrationDate As DateTime
    ''' <summary>
    ''' ProductId, ParentProduct, ProductCode and Subsystem are settable and are held separately
    ''' from the read-only Product object.
    ''' </summary>
    Property ProductId As Int64
    Property ParentProduct As String
    Property ProductCode As String
    Property Subsystem As String
    Property CertificationTypeCode As ICode
    Property CertificationTypeCodeString As String
    Property CertificationStatusCode As ICode
    Property CertificationStatusCodeString As String
    Property CertificationStatusDate As DateTime
    Property CertificationCompletionDate As DateTime
    Property CertificationExpirationDate As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64
    Property AdhocCommitteeFlag As Boolean
    ''' <summary>
    ''' CommitteeMasterCustomer and CommitteeSubCustomer use the same String plus Int32 pairing as
    ''' MasterCustomerId and SubCustomerId.
    ''' </summary>
    Property CommitteeMasterCustomer As String
    Property CommitteeSubCustomer As Int32
    Property OrderNumber As String
    Property OrderLineNumber As Int32
    Property ApprovedBy As String
    ''' <summary>
    ''' Activities, Committees, Requirements and RelatedDocuments are read-only collections, so
    ''' items go through each collection's own Add and Remove.
    ''' </summary>
    ReadOnly Property Activities As ICertificationCustomerActivities
    ReadOnly Property Committees As ICertificationCustomerCommittees
    ReadOnly Property Requirements As ICertificationCustomerRequirements
    ReadOnly Property Product As IProduct
    Property ApplicationDate As DateTime
    ''' <summary>
    ''' CertificationId and OrigCertificationId are Int32, while ProductId and TrnCusTranscriptId
    ''' are Int64.
    ''' </summary>
    Property CertificationId As Int32
    Property OrigCertificationId As Int32
    Property CertificationNumber As String
    Property ProcessExpirationDate As DateTime
    Property TrnCusTranscriptId As Int64
    ReadOnly Property CertificationInfo As ICertification
    ReadOnly Property CustomerInfo As ICustomer
    ReadOnly Property CommitteeMembersList As ICommitteeMemberListViewList
    ReadOnly Property CommitteeLabelNameInfo As String
    ReadOnly Property OrderDetail As IOrderDetail
    ReadOnly Property CertificationStatusDescription As String
    ReadOnly Property CertificationTypeDescription As String
    ReadOnly Property CommitteeInfo As ICustomer
    ReadOnly Property Orders As IOrderMasters
    ''' <summary>
    ''' CertificationCustomerCertificationInfo and RenewalInfo return the same interface as their
    ''' owner, so the type allows a chain of linked records. Code that follows them repeatedly needs
    ''' its own stopping condition.
    ''' </summary>
    ReadOnly Property CertificationCustomerCertificationInfo As ICertificationCustomerCertification
    Property CommitteeType As String
    ''' <summary>
    ''' CommitteeTypeList and CertificationCodeList are read-only code lists, separate from the
    ''' settable CommitteeType String.
    ''' </summary>
    ReadOnly Property CommitteeTypeList As ICodeList
    ReadOnly Property CertificationCodeList As ICodeList
    Property ProcessGraceDate As DateTime
    ReadOnly Property RelatedDocuments As ICertificationCustomerCertificationRelatedDocuments
    ReadOnly Property RenewalInfo As ICertificationCustomerCertification
    ''' <summary>
    ''' The employer identifiers are read-only here, unlike MasterCustomerId and SubCustomerId.
    ''' </summary>
    ReadOnly Property EmployerMasterCustomerId As String
    ReadOnly Property EmployerSubCustomerId As Integer

    ''' <summary>
    ''' Each operation returns only a Boolean, and the signature gives no reason for a False result.
    ''' </summary>
    Function CreateAnOrder() As Boolean
    Function Certify() As Boolean
    Function DeCertify() As Boolean
    Function UpdateCertificationToCurrentRequirement() As Boolean
    Function ReAnalyzeCertification() As Boolean
    Function CreateRenewal() As Boolean
    ''' <summary>
    ''' Separate checks exist for a new record and for an existing one. Use the one that matches the
    ''' record's state.
    ''' </summary>
    Function IsCertificationStatusValidForNewRecord() As Boolean
    Function IsCertificationStatusValidForExistingRecord() As Boolean
    Function ModifyCertificationDate() As Boolean
    Function CancelRegistration() As Boolean
    Function CalculateCertificationStatus() As Boolean

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about CertificationCustomerCertifications
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     CertificationCode = Certification code
'''     MasterCustomerId= Master customer id
'''     SubCustomerId= Sub customer id
'''     ApplicationDate = Application date
''' </summary>
''' <remarks></remarks>
Public Interface ICertificationCustomerCertifications
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationCustomerCertification
    Function CreateNew() As ICertificationCustomerCertification
    Function AddNew() As ICertificationCustomerCertification
    Function Add(ByVal Item As ICertificationCustomerCertification) As Integer
    Sub Remove(ByVal Item As ICertificationCustomerCertification)

    ''' <summary>
    ''' Fill takes six positional filters. ApplicationDate and SubCustomerId are value types, so
    ''' passing Nothing for them sends DateTime.MinValue and 0 rather than leaving them out.
    ''' </summary>
    Sub Fill(OrganizationId As String,
               OrganizationUnitId As String,
               CertificationCode As String,
               MasterCustomerId As String,
               SubCustomerId As Integer,
               ApplicationDate As DateTime)

End Interface
End Namespace
