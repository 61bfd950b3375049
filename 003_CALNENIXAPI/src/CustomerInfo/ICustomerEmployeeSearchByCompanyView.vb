' A search row that pairs an employer customer with one of its employees. For each side it carries
' the key, name parts, salutations, class and status codes, status date, record type and primary
' search group. It also carries the employment link's begin and end dates and its primary and
' current flags. A collection type holds such rows and loads them through Fill. Most fields are
' getter-only; only the class, status and job function codes and their String forms can be set.
' The full ICustomer records of both sides are read-only.
Namespace CustomerInfo

Public Interface ICustomerEmployeeSearchByCompanyView
  Inherits CALNENIX.API.Core.IBusinessObject

  ''' <summary>
  ''' Employer fields come first, each prefixed Employer. The same name and salutation set then
  ''' repeats with the Employee prefix.
  ''' </summary>
  ReadOnly Property EmployerMasterCustomerId() As String
  ReadOnly Property EmployerSubCustomerId() As Int32
  ReadOnly Property EmployerSearchName() As String
  ReadOnly Property EmployerLabelName() As String
  ReadOnly Property EmployerNamePrefix() As String
  ReadOnly Property EmployerFirstName() As String
  ReadOnly Property EmployerMiddleName() As String
  ReadOnly Property EmployerLastName() As String
  ReadOnly Property EmployerNameSuffix() As String
  ReadOnly Property EmployerNameCredentials() As String
  ReadOnly Property EmployerNickname() As String
  ReadOnly Property EmployerFormalSalutation() As String
  ReadOnly Property EmployerInformalSalutation() As String
  ''' <summary>
  ''' These class and status code pairs are the only settable members in the employer block.
  ''' </summary>
  Property EmployerCustomerClassCode() As Core.ICode
  Property EmployerCustomerClassCodeString() As String
  Property EmployerCustomerStatusCode() As Core.ICode
  Property EmployerCustomerStatusCodeString() As String
  ReadOnly Property EmployerCustomerStatusDate() As Date
  ReadOnly Property EmployerRecordType() As String
  ReadOnly Property EmployerPrimaryPhone() As String
  ReadOnly Property EmployerPrimaryUrl() As String
  ReadOnly Property EmployerCity() As String
  ReadOnly Property EmployerState() As String
  ReadOnly Property EmployerPostalCode() As String
  ReadOnly Property EmployerCountryCode() As String
  ReadOnly Property EmployeeMasterCustomerId() As String
  ReadOnly Property EmployeeSubCustomerId() As Int32
  ReadOnly Property EmployeeSearchName() As String
  ReadOnly Property EmployeeLabelName() As String
  ReadOnly Property EmployeeNamePrefix() As String
  ReadOnly Property EmployeeFirstName() As String
  ReadOnly Property EmployeeMiddleName() As String
  ReadOnly Property EmployeeLastName() As String
  ReadOnly Property EmployeeNameSuffix() As String
  ReadOnly Property EmployeeNameCredentials() As String
  ReadOnly Property EmployeeNickname() As String
  ReadOnly Property EmployeeFormalSalutation() As String
  ReadOnly Property EmployeeInformalSalutation() As String
  ''' <summary>
  ''' EmployerJobFunctionCode carries the Employer prefix but is declared among the employee fields,
  ''' just before EmployeePrimaryJobTitle.
  ''' </summary>
  Property EmployerJobFunctionCode() As Core.ICode
  Property EmployerJobFunctionCodeString() As String
  ReadOnly Property EmployeePrimaryJobTitle() As String
  Property EmployeeCustomerClassCode() As Core.ICode
  Property EmployeeCustomerClassCodeString() As String
  Property EmployeeCustomerStatusCode() As Core.ICode
  Property EmployeeCustomerStatusCodeString() As String
  ReadOnly Property EmployeeCustomerStatusDate() As Date
  ReadOnly Property EmployeeRecordType() As String
  ReadOnly Property EmployeeReciprocalCode() As String
  ''' <summary>
  ''' The employment link itself is described by these four members: the primary-employer flag, the
  ''' begin and end dates, and the current-employment flag.
  ''' </summary>
  ReadOnly Property PrimaryEmployerFlag() As Boolean
  ReadOnly Property EmploymentBeginDate() As Date
  ReadOnly Property EmploymentEndDate() As Date
  ReadOnly Property CurrentEmploymentFlag() As Boolean
  ReadOnly Property EmployeePrimarySearchGroup() As String
  ReadOnly Property EmployerPrimarySearchGroup() As String
  ReadOnly Property EmployeeInfo() As ICustomer
  ReadOnly Property EmployerInfo() As ICustomer

End Interface

Public Interface ICustomerEmployeeSearchByCompanyViewList
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerEmployeeSearchByCompanyView
  Function CreateNew() As ICustomerEmployeeSearchByCompanyView
  Function AddNew() As ICustomerEmployeeSearchByCompanyView
  Function Add(ByVal Item As ICustomerEmployeeSearchByCompanyView) As Int32
  Sub Remove(ByVal Item As ICustomerEmployeeSearchByCompanyView)
  ''' <summary>
  ''' Fill takes the employee key, the employer key and an EmploymentBeginDate, matching values that
  ''' each row exposes.
  ''' </summary>
  Sub Fill( _
    ByVal EmployeeMasterCustomerId As String, _
    ByVal EmployeeSubCustomerId As Int32, _
    ByVal EmployerMasterCustomerId As String, _
    ByVal EmployerSubCustomerId As Int32, _
    ByVal EmploymentBeginDate As Date)

End Interface

End Namespace
