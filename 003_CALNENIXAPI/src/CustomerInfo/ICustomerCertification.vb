' Shape of one customer certification record. It holds the customer (master id plus sub id), the
' certification and board type as ICode values with String twins, the dates, the organization and
' comments, plus read-only audit and concurrency fields. ICustomerCertifications fills these by
' customer, certification code, date and organization.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Cache

Namespace CustomerInfo

    Public Interface ICustomerCertification
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

#Region " From tt_a_cust_certification table"

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property CertificationCode() As CALNENIX.API.Core.ICode
        Property CertificationCodeString() As String
        Property CertificationDate() As Date
        Property OrganizationId() As String
        Property BoardTypeCode() As CALNENIX.API.Core.ICode
        Property BoardTypeCodeString() As String
        Property RecordedDate() As Date
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

#End Region

#End Region

    End Interface

End Namespace
