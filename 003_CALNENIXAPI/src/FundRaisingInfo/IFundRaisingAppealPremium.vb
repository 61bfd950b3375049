' Declares the premiums offered under a fund raising appeal and their collection. Fill takes
' OrganizationId, OrganizationUnitId, Appeal, ProductId and Quantity, the first five properties of
' each premium, so Quantity is part of the values Fill receives. Each premium links to its product
' and rate code through read-only lookups.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingAppealPremiums
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAppealPremium
        Function CreateNew() As IFundRaisingAppealPremium
        Overloads Function AddNew() As IFundRaisingAppealPremium
        Overloads Function Add(ByVal Item As IFundRaisingAppealPremium) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingAppealPremium)

        Overloads Sub Fill(ByVal OrganizationId As String, _
                           ByVal OrganizationUnitId As String, _
                           ByVal Appeal As String, _
                           ByVal ProductId As Long, _
                           ByVal Quantity As Long)


    End Interface

    Public Interface IFundRaisingAppealPremium
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property Appeal() As String
        Property ProductId() As Long
        Property Quantity() As Long
        Property QualifyingAmount() As Decimal
        Property AddToOrderFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
        ReadOnly Property RateCodeInfo() As CALNENIX.API.ProductInfo.IProductRateCode
        ReadOnly Property ProductShortName() As String 'Lookup field

        ''' <summary>
        ''' RateStructure and RateCode are each exposed as ICode and as String, while RateCodeInfo
        ''' above returns an IProductRateCode with no setter.
        ''' </summary>
        Property RateStructure() As ICode
        Property RateStructureString() As String
        Property RateCode() As ICode
        Property RateCodeString() As String
        ''' <summary>
        ''' FairMarketValue and QualifyingAmount are separate Decimal values, and the contract
        ''' defines no relation between them.
        ''' </summary>
        Property FairMarketValue() As Decimal
    End Interface

End Namespace
