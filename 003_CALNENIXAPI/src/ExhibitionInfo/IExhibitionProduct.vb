' Declares the contract for the exhibition settings of a product. It holds a Long product
' identifier, default booth type and pricing codes, and start, end, registration and refund dates.
' It also holds inventory enforcement, a facility customer, free-badge rules and point rates.
' Read-only members lead to customer points, locations, space-reduction fees, booth requests,
' space credits and booths. Further read-only members give the product and the facility customer,
' so these child collections are reached from this object.
Imports System
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionProduct
        Inherits IBusinessObject

#Region " Properties "

        Property ProductId() As Long        'PK
        Property BoothTypeCode() As ICode
        Property BoothTypeCodeString() As String
        Property StartDate() As Date
        Property EndDate() As Date
        Property LastRegistrationDate() As Date
        Property LastRefundDate() As Date
        Property EnforceInventoryFlag() As Boolean
        ''' <summary>
        ''' FacilityMasterCustomer and FacilitySubCustomer are a String and Integer pair;
        ''' FacilityCustomerInfo below is a read-only ICustomer member alongside them.
        ''' </summary>
        Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer
        Property MinFreeBadgesPrimary() As Integer
        Property MinFreeBadgesShare() As Integer
        Property FreeBadgeRuleCode() As ICode
        Property FreeBadgeRuleCodeString() As String
        Property FreeBadgesPer() As Integer
        Property FreeBadgePerSquareUnit() As Integer
        ''' <summary>
        ''' The rates mix types: PointsPerDollar and PointsPerSquareUnit are Decimal, while
        ''' PointsPerBooth and PointsThisProduct are Long. A Decimal rate times a Long count gives a
        ''' Decimal, which must be narrowed explicitly to go back into a Long member.
        ''' </summary>
        Property PointsPerDollar() As Decimal
        Property PointsPerBooth() As Long
        Property PointsPerSquareUnit() As Decimal
        Property PointsThisProduct() As Long
        Property BoothPricingCode() As ICode
        Property BoothPricingCodeString() As String

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property CustomerPoints() As IExhibitionCustomerPoints
        ReadOnly Property Locations() As IExhibitionProductLocations
        ReadOnly Property SpaceReductionFees() As IExhibitionSpaceReductionFees
        ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
        ReadOnly Property BoothRequests() As IExhibitionBoothRequests

        ''' <summary>
        ''' Location is a plain String here, whereas IExhibitionProductBooth keys its Location as an
        ''' ICode.
        ''' </summary>
        Property Location() As String
        ReadOnly Property SpaceCredits() As IExhibitionSpaceCredits
        ReadOnly Property FacilityCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property ProductBooths() As IExhibitionProductBooths

#End Region

    End Interface
End Namespace
