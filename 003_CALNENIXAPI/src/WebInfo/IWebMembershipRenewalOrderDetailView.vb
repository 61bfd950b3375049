' Read-only shape of one line on a membership renewal order; every member is a getter, so a line
' cannot be changed through this contract. Each ICode member has a String twin with the same name
' plus "String". The line's amount is carried three ways: as a Decimal and as two String forms,
' with CurrencyCode alongside.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalOrderDetailView
	Inherits IBusinessObject

#Region " Properties "
	ReadOnly Property OrderNumber() As String
	''' <summary>
	''' Line numbers are Decimal here rather than Integer, the same type
	''' IWebMembershipRenewalOrderDetailViewList.Fill takes.
	''' </summary>
	ReadOnly Property OrderLineNumber() As Decimal
	ReadOnly Property RelatedLineNumber() As Decimal
	ReadOnly Property ProductId() As Long
	ReadOnly Property ProductCode() As String
	ReadOnly Property Description() As String
	ReadOnly Property Subsystem() As String
	ReadOnly Property RateStructure() As ICode
	ReadOnly Property RateStructureString() As String
	ReadOnly Property RateCode() As ICode
	ReadOnly Property RateCodeString() As String
	ReadOnly Property ActualTotalAmount() As Decimal
	ReadOnly Property CurrencyCode() As String
	ReadOnly Property ActualTotalAmountFormatted() As String
	ReadOnly Property UserDefinedField1() As String
	ReadOnly Property UserDefinedField2() As String
	ReadOnly Property UserDefinedField3() As String
	ReadOnly Property UserDefinedField4() As String
	ReadOnly Property UserDefinedField5() As String
	ReadOnly Property ActualTotalAmountWithRCFormatted() As String
    ReadOnly Property SmallImageFileName() As String
    ReadOnly Property SortOrder() As Integer
#End Region

End Interface

End Namespace
