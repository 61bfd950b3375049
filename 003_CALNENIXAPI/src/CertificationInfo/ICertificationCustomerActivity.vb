Imports CALNENIX.API.Core

Namespace CertificationInfo
''' <summary>
''' 1. Brief: This class is used to hold information about CalnenixCertificationCustomerActivities
''' 2. Properties
''' List of Properties and their job
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     CertificationCode = Certification code
'''     CertificationCodeString = Certification code description
'''     MasterCustomerId= Master customer id
'''     SubCustomerId= Sub customer id
'''     RegistrationDate = Registration date
'''     CertificationActivityCode = Certification activity code
'''     CertificationActivityCodeString = Certification activity code description
'''     CertificationActivityDate = Certification activity date
'''     Comments = Comments
'''     AddedBy = User id that added the object
'''     AddedOn = Added on date
'''     ChangedBy = User id that modified the object
'''     ChangedOn = Changed on date
'''     ConcurrencyId = Concurrency control id
'''     CertificationActivityDescription = certification activity description
'''     ApplicationDate = Application date
''' </summary>
''' <remarks></remarks>
Public Interface ICertificationCustomerActivity
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    ''' <summary>
    ''' CertificationCode and CertificationActivityCode are ICode objects with separate texts, while
    ''' Fill takes both as Strings.
    ''' </summary>
    Property CertificationCode As ICode
    Property CertificationCodeString As String
    Property MasterCustomerId As String
    Property SubCustomerId As Int32
    ''' <summary>
    ''' RegistrationDate, CertificationActivityDate and ApplicationDate are DateTime values and
    ''' cannot be null.
    ''' </summary>
    Property RegistrationDate As DateTime
    Property CertificationActivityCode As ICode
    Property CertificationActivityCodeString As String
    Property CertificationActivityDate As DateTime
    Property Comments As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64
    ''' <summary>
    ''' CertificationActivityDescription is read-only, while the activity code is settable.
    ''' </summary>
    ReadOnly Property CertificationActivityDescription As String
    Property ApplicationDate As DateTime

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about CertificationCustomerActivities
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     CertificationCode = Certification code
'''     MasterCustomerId= Master customer id
'''     SubCustomerId= Sub customer id
'''     ApplicationDate = Application date
'''     CertificationActivityCode = Certification activity code
''' </summary>
''' <remarks></remarks>
Public Interface ICertificationCustomerActivities
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationCustomerActivity
    Function CreateNew() As ICertificationCustomerActivity
    Function AddNew() As ICertificationCustomerActivity
    Function Add(ByVal Item As ICertificationCustomerActivity) As Integer
    Sub Remove(ByVal Item As ICertificationCustomerActivity)

    ''' <summary>
    ''' All seven filters are positional. ApplicationDate is a DateTime and SubCustomerId an
    ''' Integer, both value types, so neither can be omitted. Passing Nothing for them sends
    ''' DateTime.MinValue and 0.
    ''' </summary>
    Sub Fill(OrganizationId As String,
               OrganizationUnitId As String,
               CertificationCode As String,
               MasterCustomerId As String,
               SubCustomerId As Integer,
               ApplicationDate As DateTime,
               CertificationActivityCode As String)

End Interface
End Namespace
