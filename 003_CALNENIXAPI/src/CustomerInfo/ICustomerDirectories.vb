' Typed collection of ICustomerDirectory items. Its Fill takes the customer key pair: a String
' master id and an Int32 sub id.
Namespace CustomerInfo

Public Interface ICustomerDirectories
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDirectory
  Function CreateNew() As ICustomerDirectory
  Function AddNew() As ICustomerDirectory
  Function Add(ByVal Item As ICustomerDirectory) As Int32
  Sub Remove(ByVal Item As ICustomerDirectory)
  Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Int32)

End Interface

End Namespace
