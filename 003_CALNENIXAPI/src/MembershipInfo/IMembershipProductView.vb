' Declares a flat record that puts product catalog values and membership product settings side by
' side. Every member is ReadOnly, so nothing in it can be set through this interface.
Namespace MembershipInfo
Partial Public Interface IMembershipProductView
    Inherits CALNENIX.API.Core.IBusinessObject
    ''' <summary>
    ''' ProductId is a String here, while IMembershipProduct.ProductId and IMembershipProducts.Fill
    ''' use Long. Values must be converted when moving between them.
    ''' </summary>
    ReadOnly Property ProductId() As String
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property ParentProduct() As String
    ReadOnly Property ProductCode() As String
    ReadOnly Property Subsystem() As String
    ReadOnly Property ShortName() As String
    ReadOnly Property LongName() As String
    ''' <summary>
    ''' Flags in this view are typed String. MasterProductFlag and RecalculateRenewalFlag are
    ''' Boolean on IMembershipProduct, so they need conversion between the two.
    ''' </summary>
    ReadOnly Property MasterProductFlag() As String
    ReadOnly Property ProductTypeCode() As CALNENIX.API.Core.ICode
    ReadOnly Property ProductTypeCodeString() As String
    ReadOnly Property PricingMethodCode() As CALNENIX.API.Core.ICode
    ReadOnly Property PricingMethodCodeString() As String
    ReadOnly Property PackageDiscountPercent() As String
    ReadOnly Property ProductClassCode() As CALNENIX.API.Core.ICode
    ReadOnly Property ProductClassCodeString() As String
    ReadOnly Property ProductStatusCode() As CALNENIX.API.Core.ICode
    ReadOnly Property ProductStatusCodeString() As String
    ReadOnly Property ProductStatusDate() As DateTime
    ReadOnly Property AvailableDate() As DateTime
    ReadOnly Property ExpirationDate() As DateTime
    ReadOnly Property UnitOfMeasureCode() As CALNENIX.API.Core.ICode
    ReadOnly Property UnitOfMeasureCodeString() As String
    ReadOnly Property QuantityPerUnit() As Decimal
    ReadOnly Property AvailableToOrdersFlag() As String
    ReadOnly Property RenewableFlag() As String
    ReadOnly Property ReturnableFlag() As String
    ReadOnly Property StandingOrderBackissFlag() As String
    ReadOnly Property LastSoldDate() As DateTime
    ''' <summary>
    ''' The sold quantities and PackageDiscountPercent are Strings, while QuantityPerUnit is a
    ''' Decimal.
    ''' </summary>
    ReadOnly Property CumSoldQuantity() As String
    ReadOnly Property YtdSoldQuantity() As String
    ReadOnly Property DescriptionTextId() As String
    ReadOnly Property ProductUrl() As String
    ReadOnly Property MemberGroup() As CALNENIX.API.Core.ICode
    ReadOnly Property MemberGroupString() As String
    ReadOnly Property Level1() As String
    ReadOnly Property Level2() As String
    ReadOnly Property Level3() As String
    ReadOnly Property Description() As String
    ReadOnly Property SubgroupMasterCustomer() As String
    ''' <summary>
    ''' SubgroupSubCustomer is a String here but an Integer on IMembershipProduct.
    ''' </summary>
    ReadOnly Property SubgroupSubCustomer() As String
    ReadOnly Property RecalculateRenewalFlag() As String
    ''' <summary>
    ''' The name here is RenewalAllComponentsFlag, against RenewAllComponentsFlag on
    ''' IMembershipProduct. Code that maps between the two must use each name as it stands.
    ''' </summary>
    ReadOnly Property RenewalAllComponentsFlag() As String
    ReadOnly Property DefaultEndMask() As CALNENIX.API.Core.ICode
    ReadOnly Property DefaultEndMaskString() As String

End Interface
End Namespace
