' View of one sub-product row, the item type of the Chapters, SIGs and Donations lists on a price
' view. Prices come as Decimal and String pairs and codes as ICode and String pairs. IsSelected is
' its only settable property.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalSubProductView
	Inherits IBusinessObject

#Region " Properties "
    ReadOnly Property ProductId() As Long
    ReadOnly Property Description() As String
    ReadOnly Property ShortName() As String
    ReadOnly Property RateStructure() As ICode
    ReadOnly Property RateStructureString() As String
    ReadOnly Property RateCode() As ICode
    ReadOnly Property RateCodeString() As String
    ReadOnly Property CurrencyCode() As String
    ReadOnly Property Price() As Decimal
    ReadOnly Property UserDefinedField1() As String
    ReadOnly Property UserDefinedField2() As String
    ReadOnly Property UserDefinedField3() As String
    ReadOnly Property UserDefinedField4() As String
    ReadOnly Property UserDefinedField5() As String
    ''' <summary>
    ''' MemberGroup is a plain String here, whereas the order view exposes MemberGroup as an ICode
    ''' with a separate String form.
    ''' </summary>
    ReadOnly Property MemberGroup() As String
    ReadOnly Property PriceFormatted() As String
    ReadOnly Property YourPrice() As Decimal
    ReadOnly Property YourPriceFormatted() As String
    Property IsSelected() As Boolean
    ''' <summary>
    ''' RecordTypeCode follows the same ICode-plus-String pattern as rate structure and rate code.
    ''' </summary>
    ReadOnly Property RecordTypeCode() As ICode
    ReadOnly Property RecordTypeCodeString() As String
    ReadOnly Property OrderNo() As String
    ReadOnly Property OrderLineNo() As Integer
    ReadOnly Property SmallImageFileName() As String
    ReadOnly Property LargeImageFileName() As String
    ReadOnly Property ShortDescription() As String
#End Region

End Interface

End Namespace
