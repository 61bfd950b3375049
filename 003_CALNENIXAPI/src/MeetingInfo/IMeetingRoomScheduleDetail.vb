' Declares one detail line of a room schedule: facility customer pair, room id and configuration
' code, start and end dates, product and parent product ids, setup and breakdown times, cost,
' comments and description. It also has read-only links to the room, capacity, cost, facility and
' product.
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core

Namespace MeetingInfo
    Public Interface IMeetingRoomScheduleDetail
        Inherits Core.IBusinessObject

        Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer
        Property StartDate() As Date
        Property EndDate() As Date
        Property ProductId() As Long
        Property SetupTime() As Integer
        Property BreakdownTime() As Integer
        Property Cost() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property Room() As IMeetingFacilityRoom
        Property Comments As String
        Property Description() As String
        ReadOnly Property ProductInfo() As IProduct
        ReadOnly Property IsRoomAssignmentValid As Boolean
        ReadOnly Property FacilityInfo As ICustomer
        ReadOnly Property FacilityLabelName As String
        ReadOnly Property RoomCapacity As Long
        ReadOnly Property CapacityInfo() As IMeetingRoomCapacity
        ReadOnly Property CostInfo() As IMeetingRoomCost
        ReadOnly Property ProductShortName() As String

        ''' <summary>
        ''' HashCode is settable and is the Integer taken by the HashCode overload of
        ''' IMeetingRoomScheduleMaster.RemoveScheduleDetail.
        ''' </summary>
        Property HashCode() As Integer
        Property ParentProductID() As Long

        ''' <summary>
        ''' StartTime and EndTime are read-only Strings, next to the settable StartDate and EndDate.
        ''' </summary>
        ReadOnly Property StartTime() As String
        ReadOnly Property EndTime() As String
        Property ConfigurationCode() As ICode
        Property ConfigurationCodeString() As String
        ''' <summary>
        ''' FacilityRoomId is an ICode here, with FacilityRoomIdString as its string form, whereas
        ''' IMeetingProductLocation methods take the room id as a plain String.
        ''' </summary>
        Property FacilityRoomId() As ICode
        Property FacilityRoomIdString() As String
        Property MeetingRoomScheduleDetailId() As Long
    End Interface
End Namespace
