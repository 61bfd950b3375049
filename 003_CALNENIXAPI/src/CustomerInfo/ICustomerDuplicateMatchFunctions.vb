' Typed collection of ICustomerDuplicateMatchFunction items, offering indexed access, creation,
' add and remove. Its Fill is keyed by the match function name alone.
Namespace CustomerInfo

Public Interface ICustomerDuplicateMatchFunctions
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDuplicateMatchFunction
  Function CreateNew() As ICustomerDuplicateMatchFunction
  Function AddNew() As ICustomerDuplicateMatchFunction
  Function Add(ByVal Item As ICustomerDuplicateMatchFunction) As Int32
  Sub Remove(ByVal Item As ICustomerDuplicateMatchFunction)
  Sub Fill(ByVal MatchFunction As String)

End Interface

End Namespace
