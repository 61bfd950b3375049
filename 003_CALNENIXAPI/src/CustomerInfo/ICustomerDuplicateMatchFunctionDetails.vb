' Typed collection of ICustomerDuplicateMatchFunctionDetail items, which
' ICustomerDuplicateMatchFunction.Details returns. Fill takes the match function name and a
' MatchSeq.
Namespace CustomerInfo

Public Interface ICustomerDuplicateMatchFunctionDetails
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDuplicateMatchFunctionDetail
  Function CreateNew() As ICustomerDuplicateMatchFunctionDetail
  Function AddNew() As ICustomerDuplicateMatchFunctionDetail
  Function Add(ByVal Item As ICustomerDuplicateMatchFunctionDetail) As Int32
  Sub Remove(ByVal Item As ICustomerDuplicateMatchFunctionDetail)
  Sub Fill(ByVal MatchFunction As String, ByVal MatchSeq As Int32)

End Interface

End Namespace
