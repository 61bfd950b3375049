' Declares food service entries on a meeting room schedule and their collection, which Fill loads
' by a single FacilityRoomScheduleFoodId. Each entry points at its schedule through
' MeetingRoomScheduleMasterId and can name an order line through OrderNumber and OrderLineNumber.
' It also exposes a read-only FoodServiceDetail of type IOrderDetail.
Imports CALNENIX.API.Core

Namespace FacilityInfo

    Public Interface IFacilityRoomScheduleFoods
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFacilityRoomScheduleFood
        Function CreateNew() As IFacilityRoomScheduleFood
        Overloads Function AddNew() As IFacilityRoomScheduleFood
        Overloads Function Add(ByVal Item As IFacilityRoomScheduleFood) As Integer
        Overloads Sub Remove(ByVal Item As IFacilityRoomScheduleFood)

        Overloads Sub Fill(ByVal FacilityRoomScheduleFoodId As Long)

    End Interface

    Public Interface IFacilityRoomScheduleFood
        Inherits IBusinessObject

        Property FacilityRoomScheduleFoodId() As Long
        Property MeetingRoomScheduleMasterId() As Long
        Property StartDate() As Date
        Property EndDate() As Date
        Property VendorMasterCustomer() As String
        Property VendorSubCustomer() As Integer
        ''' <summary>
        ''' ServiceForNumber is Decimal here but Integer on IFacilityOrderDetailFood, so copying a
        ''' value between the two needs a conversion.
        ''' </summary>
        Property ServiceForNumber() As Decimal
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        Property OrderNumber() As String
        Property OrderLineNumber() As Integer
        Property LinkedToOrder() As Boolean
        ReadOnly Property FoodServiceDetail() As CALNENIX.API.OrderInfo.IOrderDetail

        Property FoodServiceProduct() As String
        ReadOnly Property VendorCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property IsDeleteAllowed() As Boolean
        Property IsDeletedFromOrder() As Boolean

        ''' <summary>
        ''' Takes a product id and returns only a Boolean; it is the one method this interface
        ''' declares beyond the inherited members.
        ''' </summary>
        Function CreateFoodServicesOrderDetail(ByVal FoodServiceProductId As Long) As Boolean
    End Interface

End Namespace
