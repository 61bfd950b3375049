' Declares one room reservation schedule for a meeting product: facility customer pair, room id
' and configuration, dates and effective dates, setup and breakdown times, contacts, billing and
' shipping customers, order links and reservation status. It draws on the facility and order
' namespaces for food services, options, order masters and order details, and exposes read-only
' pricing amounts for the reservation. Detail lines are managed through AddScheduleDetail and the
' two RemoveScheduleDetail overloads. Orders are handled through CreateReservationOrder,
' LinkReservationToExistingOrder and CreateOptionsOrderDetail. Coded fields come as an ICode plus
' its String form.
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.FacilityInfo
Imports CALNENIX.API.OrderInfo

Namespace MeetingInfo
    Public Interface IMeetingRoomScheduleMaster
        Inherits Core.IBusinessObject

        Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer
        Property StartDate() As Date
        Property EndDate() As Date
        Property ProductId() As Long
        Property SetupTime() As Integer
        Property BreakdownTime() As Integer
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' OrderNumber and OrderLineNumber are settable and have the same types as the parameters
        ''' of LinkReservationToExistingOrder.
        ''' </summary>
        Property OrderNumber() As String
        Property OrderLineNumber() As Integer
        Property ContactPhone() As String
        Property Comments() As String
        Property RequirementsText() As String
        Property PrimaryContact() As String
        Property Description() As String
        ''' <summary>
        ''' ExpectedAttendance is Decimal, while RoomCapacity is Long, so comparing them mixes the
        ''' two types.
        ''' </summary>
        Property ExpectedAttendance() As Decimal
        Property MeetingScheduleParameterId() As Long
        Property ReservationId() As Long
        Property MultiDayEventFlag() As Boolean
        Property ContactEmail() As String
        ReadOnly Property IsRoomAssignmentValid As Boolean
        ReadOnly Property ProductInfo() As IProduct
        Property ScheduleSourceCode() As String
        ReadOnly Property FacilityLabelName As String
        ReadOnly Property ConfigurationCodeDescription As String
        ReadOnly Property RoomLength As Decimal
        ReadOnly Property RoomWidth As Decimal
        ReadOnly Property RoomCapacity As Long
        ReadOnly Property RoomCost As Decimal
        ReadOnly Property FacilityInfo As ICustomer
        ReadOnly Property CapacityInfo() As IMeetingRoomCapacity
        ReadOnly Property CostInfo() As IMeetingRoomCost
        ''' <summary>
        ''' AllScheduleDetails is settable, while FacilityScheduleDetails, of the same type, is
        ''' read-only.
        ''' </summary>
        Property AllScheduleDetails() As IMeetingRoomScheduleDetails
        ReadOnly Property ProductShortName() As String
        ReadOnly Property RoomName() As String
        ReadOnly Property CapacityList() As IMeetingRoomCapacities
        ReadOnly Property FacilityScheduleDetails() As IMeetingRoomScheduleDetails
        ''' <summary>
        ''' HashCode is settable and has the same Integer type that
        ''' IMeetingProductLocation.RemoveScheduleMaster takes.
        ''' </summary>
        Property HashCode() As Integer
        ReadOnly Property Room() As IMeetingFacilityRoom
        ''' <summary>
        ''' FacilityRoomID is an ICode with FacilityRoomIDString as its string form, the same
        ''' pairing as FacilityRoomId on IMeetingRoomScheduleDetail.
        ''' </summary>
        Property FacilityRoomID() As ICode
        Property FacilityRoomIDString() As String
        Property ConfigurationCode() As ICode
        Property ConfigurationCodeString() As String
        ''' <summary>
        ''' MeetingProduct is a read-only IMeetingProduct link, alongside ProductId and the
        ''' read-only ProductInfo.
        ''' </summary>
        ReadOnly Property MeetingProduct() As IMeetingProduct
        Property MeetingRoomScheduleMasterId() As Long
        ''' <summary>
        ''' EffectiveStartDate and EffectiveEndDate are a settable pair kept apart from StartDate
        ''' and EndDate.
        ''' </summary>
        Property EffectiveStartDate As Date
        Property EffectiveEndDate As Date
        ReadOnly Property FoodServices() As IFacilityRoomScheduleFoods
        ReadOnly Property Options() As IFacilityRoomScheduleOptions
        ReadOnly Property OrderDetailReservation() As IOrderDetail
        ''' <summary>
        ''' The bill, ship and primary contact are each held as a master customer String plus an
        ''' Integer sub-customer, with BillCustomer, ShipCustomer and ContactCustomer as the
        ''' matching read-only ICustomer links.
        ''' </summary>
        Property BillMasterCustomerId() As String
        Property BillSubCustomerId() As Integer
        Property ReservationStatusCode() As ICode
        Property ReservationStatusCodeString() As String
        Property PlaceOnHold() As Boolean
        ''' <summary>
        ''' IsOptionProductAvailable and IsFoodServiceProductAvailable are read-only Booleans, next
        ''' to the Options and FoodServices collections and the PaidOptionsList and
        ''' PaidFoodServicesList code lists.
        ''' </summary>
        ReadOnly Property IsOptionProductAvailable() As Boolean
        ReadOnly Property IsFoodServiceProductAvailable() As Boolean
        ReadOnly Property PaidFoodServicesList() As ICodeList
        ReadOnly Property PaidOptionsList() As ICodeList
        ReadOnly Property ReservationDescription() As String
        Property PrimaryContactCustomerID() As String
        Property PrimaryContactSubCustomer() As Integer
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ShipMasterCustomerId() As String
        Property ShipSubCustomerId() As Integer
        Property InternalReservationFlag() As Boolean
        ReadOnly Property BillCustomer() As ICustomer
        ReadOnly Property ShipCustomer() As ICustomer
        ReadOnly Property ContactCustomer() As ICustomer
        ReadOnly Property MeetingRoomScheduleSearchView() As IMeetingRoomScheduleSearchView
        ''' <summary>
        ''' LinkToOrder is a settable String, separate from the LinkReservationToExistingOrder
        ''' method.
        ''' </summary>
        Property LinkToOrder() As String

        ReadOnly Property OrderMasters() As IOrderMasters
        ReadOnly Property OptionOrderDetails() As IOrderDetails
        ReadOnly Property ReservationOrderDetails() As IOrderDetails
        ''' <summary>
        ''' The reservation amounts from ReservationOtherFees through ReservationUnitPrice are all
        ''' read-only Decimals; IsPricingOnly, which sits among them, is the only settable member.
        ''' </summary>
        ReadOnly Property ReservationOtherFees() As Decimal
        ReadOnly Property ReservationTaxAmount() As Decimal
        ReadOnly Property ReservationCouponAmount() As Decimal
        ReadOnly Property ReservationDiscountAmount() As Decimal
        ReadOnly Property ReservationCancellationAmount() As Decimal
        ReadOnly Property ReservationTotalAmount() As Decimal
        ReadOnly Property ReservationPaidAmount() As Decimal
        ReadOnly Property ReservationBalanceAmount() As Decimal
        Property IsPricingOnly() As Boolean
        ReadOnly Property ReservationConsolidatedTotalAmount() As Decimal
        ReadOnly Property ReservationOtherFeesUnitPrice() As Decimal
        ReadOnly Property ReservationUnitPrice() As Decimal

        ''' <summary>
        ''' AddScheduleDetail takes a product id and returns an IMeetingRoomScheduleDetail, in the
        ''' same form as AddScheduleMaster on IMeetingProductLocation.
        ''' </summary>
        Function AddScheduleDetail(ByVal ProductId As Long) As IMeetingRoomScheduleDetail
        ''' <summary>
        ''' RemoveScheduleDetail has two overloads: one keyed by a detail's HashCode, the other by
        ''' room id String and StartDate. Both return a String.
        ''' </summary>
        Function RemoveScheduleDetail(ByVal HashCode As Integer) As String
        Function RemoveScheduleDetail(ByVal FacilityRoomId As String, ByVal StartDate As Date) As String
        ''' <summary>
        ''' CreateReservationOrder takes ForReviewOnly as a parameter and returns a Boolean;
        ''' IsPricingOnly is a separate settable flag.
        ''' </summary>
        Function CreateReservationOrder(ByVal ForReviewOnly As Boolean) As Boolean
        ''' <summary>
        ''' IsRevenueRecognized takes a new start and end date as parameters and returns a Boolean.
        ''' </summary>
        Function IsRevenueRecognized(NewStartDate As Date, NewEndDate As Date) As Boolean
        Function LinkReservationToExistingOrder(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer) As Boolean
        ''' <summary>
        ''' CreateOptionsOrderDetail takes a sub-product id and returns an Integer, unlike
        ''' CreateReservationOrder and LinkReservationToExistingOrder, which return Boolean.
        ''' </summary>
        Function CreateOptionsOrderDetail(ByVal SubProductId As Long) As Integer
        ''' <summary>
        ''' GetRoomReservationDescription is a method returning a String, next to the read-only
        ''' ReservationDescription property.
        ''' </summary>
        Function GetRoomReservationDescription() As String

    End Interface
End Namespace
