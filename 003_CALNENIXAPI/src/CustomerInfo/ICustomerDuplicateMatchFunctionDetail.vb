' One step of a match function, numbered by MatchSeq. It names a table and a column code and holds
' a Decimal MatchLength.
Namespace CustomerInfo

Public Interface ICustomerDuplicateMatchFunctionDetail
  Inherits CALNENIX.API.Core.IBusinessObject

  Property MatchSeq() As Int32
  Property TableName() As String
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  Property MatchLength() As Decimal
  ''' <summary>
  ''' MatchFunction is an ICode with a String twin here, whereas ICustomerDuplicateMatchFunction
  ''' declares it as a plain String.
  ''' </summary>
  Property MatchFunction() As Core.ICode
  Property MatchFunctionString() As String
  Property ColumnName() As Core.ICode
  Property ColumnNameString() As String

End Interface

End Namespace
