' A getter-only row listing a customer's key, organization, organization unit, last-first name and
' record type, along with a collection type that holds such rows. The collection's Fill takes a
' String master id and an Int32 sub id. Since every row property lacks a setter, rows cannot be
' edited through these interfaces.
Namespace CustomerInfo

Public Interface ICustomerDuplicateView
  Inherits CALNENIX.API.Core.IBusinessObject

  ReadOnly Property MasterCustomerId() As String
  ReadOnly Property SubCustomerId() As Int32
  ReadOnly Property OrganizationId() As String
  ReadOnly Property OrganizationUnitId() As String
  ReadOnly Property LastFirstName() As String
  ReadOnly Property RecordType() As String

End Interface

Public Interface ICustomerDuplicateViewList
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDuplicateView
  Function CreateNew() As ICustomerDuplicateView
  Function AddNew() As ICustomerDuplicateView
  Function Add(ByVal Item As ICustomerDuplicateView) As Int32
  Sub Remove(ByVal Item As ICustomerDuplicateView)
  Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Int32)

End Interface

End Namespace
