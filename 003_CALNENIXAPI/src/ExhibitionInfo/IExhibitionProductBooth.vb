' Declares the contract for one booth at an exhibition product location. It is keyed by product,
' coded location, booth number and booth product, and also has a Long ExhibitionProductBoothId. It
' holds booth type and pricing codes, dimensions and square units, the assigned exhibitor and
' order line, free badges, signage, directory text and read-only audit fields. Read-only members
' reach the order detail, exhibitor and customer, the booth number range, products, location and
' booth requests. Competitor and friend booths and their relationships are reachable the same way.
' Two parameterless functions return Boolean.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CustomerInfo

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionProductBooth
        Inherits IBusinessObject

#Region " Properties "

        Property ProductId() As Long        'PK
        Property Location() As ICode 'PK
        Property LocationString() As String
        ''' <summary>
        ''' BoothNumber is a String, while BoothStartNumber and BoothEndNumber below are Integer, so
        ''' numeric comparisons need those members or a conversion of the string.
        ''' </summary>
        Property BoothNumber() As String 'PK
        Property BoothProductId() As Long        'PK
        Property BoothTypeCode() As ICode
        Property BoothTypeCodeString() As String
        Property Length() As Decimal
        Property Width() As Decimal
        ''' <summary>
        ''' AdjustmentSquareUnits and SquareUnits are Decimal like Length and Width, so fractional
        ''' areas fit. IExhibitionCustomerPoint holds SquareUnits as a Long.
        ''' </summary>
        Property AdjustmentSquareUnits() As Decimal
        Property SquareUnits() As Decimal
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property OrderNumber() As String
        Property OrderLineNumber() As Integer
        Property FreeBadges() As Integer
        ''' <summary>
        ''' This is not marked as a key here, yet IExhibitionProductBooths.Fill takes this Long
        ''' value.
        ''' </summary>
        Property ExhibitionProductBoothId() As Long

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        Property BoothPricingCode() As ICode
        Property BoothPricingCodeString() As String
        Property BoothRateLinkFlag() As Boolean
        Property Signage() As String
        ''' <summary>
        ''' Orders is a single IOrderDetail here, while IExhibitionCustomer.Orders is the
        ''' IOrderDetails collection.
        ''' </summary>
        ReadOnly Property Orders() As IOrderDetail

        ReadOnly Property ExhibitorCustomer() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property CustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property BoothStartNumber() As Integer
        ReadOnly Property BoothEndNumber() As Integer
        ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
        ReadOnly Property BoothRequests() As IExhibitionBoothRequests
        ReadOnly Property BoothProductInfo() As CALNENIX.API.ProductInfo.IProduct
        ReadOnly Property LocationInfo() As IExhibitionProductLocation
        ''' <summary>
        ''' The competitor and friend members come in two forms, booth collections and
        ''' ICustomerRelationships, all ReadOnly, so callers cannot replace them by assignment.
        ''' </summary>
        ReadOnly Property ExhibitorCompetitors() As IExhibitionProductBooths
        ReadOnly Property ExhibitorFriends() As IExhibitionProductBooths
        ReadOnly Property ExhibitorName() As String
        ReadOnly Property ExhibitorCompetitorRelationships() As ICustomerRelationships
        ReadOnly Property ExhibitorFriendRelationships() As ICustomerRelationships
        Property SortAs() As String
        Property DirectoryName() As String
        Property DirectoryDescription() As String

        ''' <summary>
        ''' Neither function takes arguments, and each reports its outcome only as a Boolean.
        ''' </summary>
        Function ResetExhibitorCompetitors() As Boolean
        Function ResetExhibitorFriends() As Boolean

#End Region

    End Interface
End Namespace
