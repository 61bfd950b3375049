' Read-mostly view of a membership renewal order that links to two child lists. Details holds the
' order's lines, and AlternateMemberships holds the alternate memberships on offer. Only
' ProductId, AlternateMembershipLookup and ShortName are settable; every other member is a getter.
' ChangeOrder is the single method: it takes a caller-supplied Array and hands back an
' OrderInfo.IOrderMasters.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalOrderView
	Inherits IBusinessObject

#Region " Properties "
	ReadOnly Property OrganizationId() As String
	ReadOnly Property OrganizationUnitId() As String
	ReadOnly Property OrderNumber() As String
	ReadOnly Property ShipMasterCustomerId() As String
    ReadOnly Property ShipSubCustomerId() As Integer
    ''' <summary>
    ''' Detail lines come as IWebMembershipRenewalOrderDetailViewList, whose Fill takes an order
    ''' number, line number and product id.
    ''' </summary>
    ReadOnly Property Details() As IWebMembershipRenewalOrderDetailViewList
    ''' <summary>
    ''' ProductId is a settable Integer here, while the detail and alternate views use Long, so a
    ''' Long above Integer range cannot be assigned to it without overflow.
    ''' </summary>
    Property ProductId() As Integer
    ReadOnly Property Description() As String
    ReadOnly Property ParentProduct() As String
    ReadOnly Property MemberGroup() As ICode
    ReadOnly Property MemberGroupString() As String
    ReadOnly Property RateStructure() As ICode
	ReadOnly Property RateStructureString() As String
	ReadOnly Property RateCode() As ICode
	ReadOnly Property RateCodeString() As String
	ReadOnly Property CurrencyCode() As String

    ReadOnly Property BillMasterCustomerId() As String
    ReadOnly Property BillSubCustomerId() As Integer
    ReadOnly Property ProductCode() As String

    ''' <summary>
    ''' Alternate memberships are IWebMembershipRenewalProdAltView entries, each with its own price
    ''' and related-product lists.
    ''' </summary>
    ReadOnly Property AlternateMemberships() As IWebMembershipRenewalProdAltViewList
    Property AlternateMembershipLookup() As ICode

    ReadOnly Property UserDefinedField1() As String
    ReadOnly Property UserDefinedField2() As String
    ReadOnly Property UserDefinedField3() As String
    ReadOnly Property UserDefinedField4() As String
    ReadOnly Property UserDefinedField5() As String
    ReadOnly Property QualifiedRateStructures() As ArrayList
    ReadOnly Property OrderTotal() As String
    ReadOnly Property ShipLabelName() As String
    ReadOnly Property CycleBeginDate() As Date
    ReadOnly Property CycleEndDate() As Date
    Property ShortName() As String
#End Region

#Region " Methods "
    ''' <summary>
    ''' SelectedProducts is an untyped Array, so the compiler does not check its element type.
    ''' </summary>
    Function ChangeOrder(ByVal SelectedProducts As Array) As OrderInfo.IOrderMasters
#End Region

End Interface

End Namespace
