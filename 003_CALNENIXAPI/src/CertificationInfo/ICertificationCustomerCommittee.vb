Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace CertificationInfo
''' <summary>
''' 1. Brief: This class is used to hold information about CertificationCustomerCommittees
''' 2. Properties
''' List of Properties and their job
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     CertificationCode = Certification code
'''     CertificationCodeString = Certification code description
'''     MasterCustomerId= Master customer id
'''     SubCustomerId= Sub customer id
'''     RegistrationDate = Registration date
'''     MemberMasterCustomer = Member master customer
'''     MemberSubCustomer = Member sub customer
'''     PositionCode = Position code
'''     PositionCodeString = Position code description
'''     ParticipationStatusCode = Participation status code
'''     ParticipationStatusCodeString = Participation status code description
'''     Comments = Comments
'''     AddedBy = User id that added the object
'''     AddedOn = Added on date
'''     ChangedBy = User id that modified the object
'''     ChangedOn = Changed on date
'''     ConcurrencyId = Concurrency control id
'''     CommitteeType= Label name/Committee type
'''     CustomerCommittee= Customer Committee object
'''     CommitteeLabelName= Committee Label Name
'''     CommitteeMemberLabelName= Committee Member Label Name
'''     CustomerCommitteeMembers= Customer Committee Members Object
'''     ApplicationDate = Application date
''' </summary>
''' <remarks></remarks>
Public Interface ICertificationCustomerCommittee
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    ''' <summary>
    ''' CertificationCode pairs an ICode with a settable String, and the contract does not keep the
    ''' two in step.
    ''' </summary>
    Property CertificationCode As ICode
    Property CertificationCodeString As String
    Property MasterCustomerId As String
    Property SubCustomerId As Int32
    ''' <summary>
    ''' Both RegistrationDate and ApplicationDate are held, but Fill filters on ApplicationDate
    ''' only.
    ''' </summary>
    Property RegistrationDate As DateTime
    ''' <summary>
    ''' MemberMasterCustomer and MemberSubCustomer are separate from MasterCustomerId and
    ''' SubCustomerId and use the same String plus Int32 pairing.
    ''' </summary>
    Property MemberMasterCustomer As String
    Property MemberSubCustomer As Int32
    ''' <summary>
    ''' PositionCode and ParticipationStatusCode each pair an ICode with a text, and both members of
    ''' each pair are settable.
    ''' </summary>
    Property PositionCode As ICode
    Property PositionCodeString As String
    Property ParticipationStatusCode As ICode
    Property ParticipationStatusCodeString As String
    Property Comments As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64
    ''' <summary>
    ''' CommitteeType and the two label names are read-only Strings, so they cannot be set through
    ''' this interface.
    ''' </summary>
    ReadOnly Property CommitteeType As String
    ''' <summary>
    ''' CustomerCommittee and CustomerCommitteeMembers are both typed as ICustomer.
    ''' </summary>
    ReadOnly Property CustomerCommittee As ICustomer
    ReadOnly Property CommitteeLabelName As String
    ReadOnly Property CommitteeMemberLabelName As String
    ReadOnly Property CustomerCommitteeMembers As ICustomer
    Property ApplicationDate As DateTime

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about CertificationCustomerCommittees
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
Public Interface ICertificationCustomerCommittees
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationCustomerCommittee
    Function CreateNew() As ICertificationCustomerCommittee
    Function AddNew() As ICertificationCustomerCommittee
    Function Add(ByVal Item As ICertificationCustomerCommittee) As Integer
    Sub Remove(ByVal Item As ICertificationCustomerCommittee)

    ''' <summary>
    ''' SubCustomerId and ApplicationDate are value types, so passing Nothing for them sends 0 and
    ''' DateTime.MinValue rather than leaving them out.
    ''' </summary>
    Sub Fill(OrganizationId As String,
               OrganizationUnitId As String,
               CertificationCode As String,
               MasterCustomerId As String,
               SubCustomerId As Integer,
               ApplicationDate As DateTime)

End Interface
End Namespace
