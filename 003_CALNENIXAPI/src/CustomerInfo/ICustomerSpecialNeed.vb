' Defines a special need recorded for a customer within a subsystem, classified by a need code and
' a need type code, together with a collection for such records.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerSpecialNeed
      Inherits IBusinessObject

      Property MasterCustomerId() As String
      Property SubCustomerId() As Integer
      Property Subsystem() As String
      Property NeedCode() As ICode
      Property NeedCodeString() As String
      Property NeedTypeCode() As ICode
      Property NeedTypeCodeString() As String
      Property Description() As String
      Property Comments() As String
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ReadOnly Property ConcurrencyId() As Long
   End Interface

   Public Interface ICustomerSpecialNeeds
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSpecialNeed

      Function CreateNew() As ICustomerSpecialNeed
      Function AddNew() As ICustomerSpecialNeed
      Function Add(ByVal Item As ICustomerSpecialNeed) As Integer
      Sub Remove(ByVal Item As ICustomerSpecialNeed)

      ''' <summary>
      ''' Fill takes the customer pair, the subsystem, the need code and the need type code, with
      ''' both codes passed as strings. SubCustomerId is Int32, the same type as the Integer
      ''' property.
      ''' </summary>
      Sub Fill(MasterCustomerId As String,
               SubCustomerId As Int32,
               Subsystem As String,
               NeedCode As String,
               NeedTypeCode As String)
   End Interface
End Namespace
