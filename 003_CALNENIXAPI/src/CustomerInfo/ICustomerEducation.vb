' One education entry for a customer, with program degree and type codes, an Institution and
' InstitutionName pair, a date span and comments, along with a collection type for such entries.
' The read-only Customer property returns the related ICustomer record. The collection's Fill
' takes the entry's own Int64 CustomerEducationId rather than a customer key.
Namespace CustomerInfo

Public Interface ICustomerEducation
  Inherits CALNENIX.API.Core.IBusinessObject

  Property CustomerEducationId() As Int64
  Property MasterCustomerId() As String
  Property SubCustomerId() As Int32
  Property ProgDegreeCode() As Core.ICode
  Property ProgDegreeCodeString() As String
  Property ProgTypeCode() As Core.ICode
  Property ProgTypeCodeString() As String
  Property Institution() As String
  Property InstitutionName() As String
  Property BeginDate() As Date
  Property EndDate() As Date
  Property Comments() As String
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  ReadOnly Property Customer() As ICustomer

End Interface

Public Interface ICustomerEducationList
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerEducation
  Function CreateNew() As ICustomerEducation
  Function AddNew() As ICustomerEducation
  Function Add(ByVal Item As ICustomerEducation) As Int32
  Sub Remove(ByVal Item As ICustomerEducation)
  Sub Fill(ByVal CustomerEducationId As Int64)

End Interface

End Namespace
