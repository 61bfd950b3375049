Imports CALNENIX.API.Core

Namespace CertificationInfo
''' <summary>
''' 1. Brief: This class is used to hold information about CertificationCustomerCertificationRelatedDocuments
''' 2. Properties
''' List of Properties and their job
'''     CertificationCustomerRelatedDocumentId= Primary key
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     CertificationCode= Certification code
'''     CertificationCodeString= Certification code
'''     MasterCustomerId= Master customer id
'''     SubCustomerId= Sub customer id
'''     ApplicationDate= Application date
'''     DocumentFileName= Document file name
'''     Description= Description
'''     DocumentTypeCode= Document type code
'''     DocumentTypeCodeString= Document type code
'''     FileTypeCode= File type code
'''     FileTypeCodeString= File type code
'''     DocumentationUploadDate= Documentation upload date
'''     ActiveFlag= Active flag
'''     Comments= Comments
'''     RelatedDocumentFilepath= Related document file path
'''     AddedBy = User id that added the object
'''     AddedOn = Added on date
'''     ChangedBy = User id that modified the object
'''     ChangedOn = Changed on date
'''     ConcurrencyId = Concurrency control id
''' </summary>
''' <remarks></remarks>
Public Interface ICertificationCustomerCertificationRelatedDocument
    Inherits IBusinessObject

    Property CertificationCustomerRelatedDocumentId As DateTime
    Property OrganizationId As String
    Property OrganizationUnitId As String
    ''' <summary>
    ''' CertificationCode, DocumentTypeCode and FileTypeCode each pair an ICode with a settable
    ''' String. Nothing in the contract keeps each pair in step.
    ''' </summary>
    Property CertificationCode As ICode
    Property CertificationCodeString As String
    Property MasterCustomerId As String
    Property SubCustomerId As Int32
    Property ApplicationDate As DateTime
    ''' <summary>
    ''' DocumentFileName and RelatedDocumentFilepath are separate Strings. The type does not check
    ''' that the path ends with the file name.
    ''' </summary>
    Property DocumentFileName As String
    Property Description As String
    Property DocumentTypeCode As ICode
    Property DocumentTypeCodeString As String
    Property FileTypeCode As ICode
    Property FileTypeCodeString As String
    ''' <summary>
    ''' DocumentationUploadDate and ApplicationDate are DateTime values, so neither can be null.
    ''' </summary>
    Property DocumentationUploadDate As DateTime
    ''' <summary>
    ''' ActiveFlag is a plain settable Boolean, like the other fields.
    ''' </summary>
    Property ActiveFlag As Boolean
    Property Comments As String
    Property RelatedDocumentFilepath As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about CertificationCustomerCertificationRelatedDocuments
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     CertificationCustomerRelatedDocumentId= Primary key
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     CertificationCode= Certification code
'''     MasterCustomerId= Master customer id
'''     SubCustomerId= Sub customer id
'''     ApplicationDate= Application date
''' </summary>
''' <remarks></remarks>
Public Interface ICertificationCustomerCertificationRelatedDocuments
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationCustomerCertificationRelatedDocument
    Function CreateNew() As ICertificationCustomerCertificationRelatedDocument
    Function AddNew() As ICertificationCustomerCertificationRelatedDocument
    Function Add(ByVal Item As ICertificationCustomerCertificationRelatedDocument) As Integer
    Sub Remove(ByVal Item As ICertificationCustomerCertificationRelatedDocument)

    ''' <summary>
    ''' Fill takes seven positional filters. The two DateTime filters and SubCustomerId are value
    ''' types, so passing Nothing for them sends DateTime.MinValue and 0.
    ''' </summary>
    Sub Fill(CertificationCustomerRelatedDocumentId As DateTime,
               OrganizationId As String,
               OrganizationUnitId As String,
               CertificationCode As String,
               MasterCustomerId As String,
               SubCustomerId As Integer,
               ApplicationDate As DateTime)

End Interface
End Namespace
