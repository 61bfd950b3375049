' Defines a specialty held by a customer, with a status code, a recorded date and comments, plus a
' collection of such records. Each coded value is exposed both as an ICode and as its string form.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerSpecialty
      Inherits IBusinessObject

      Property MasterCustomerId() As String
      Property SubCustomerId() As Integer

      Property CustomerSpecialtyCode() As ICode
      Property CustomerSpecialtyCodeString() As String

      Property SpecialtyStatusCode() As ICode
      Property SpecialtyStatusCodeString() As String

      Property RecordedDate() As Date
      Property Comments() As String

      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ReadOnly Property ConcurrencyId() As Long


   End Interface

   Public Interface ICustomerSpecialties
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSpecialty

      Function CreateNew() As ICustomerSpecialty
      Function AddNew() As ICustomerSpecialty
      Function Add(ByVal Item As ICustomerSpecialty) As Integer
      Sub Remove(ByVal Item As ICustomerSpecialty)

      ''' <summary>
      ''' Fill takes the customer pair and the specialty code as a string. The status code is not
      ''' among its parameters.
      ''' </summary>
      Sub Fill(MasterCustomerId As String,
               SubCustomerId As Int32,
               CustomerSpecialtyCode As String)


   End Interface

End Namespace
