' Declares one facility location of a meeting product, keyed by product id and a facility
' master/sub customer pair. It has a primary-location flag and read-only links to the customer,
' the product and the enclosing location collection. It also exposes several schedule-master
' collections, a room list and schedule details, and declares the methods that create, add,
' validate and remove room schedules for the location.
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.Core

Namespace MeetingInfo
    Public Interface IMeetingProductLocation
        Inherits Core.IBusinessObject

        Property ProductId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property Customer() As ICustomer

        Property PrimaryLocationFlag As Boolean
        ReadOnly Property FacilityLabelName As String
        ReadOnly Property ProductInfo As IProduct
        ReadOnly Property MeetingProductLocations As IMeetingProductLocations

        Property Location As String

        ReadOnly Property RoomScheduleMasters As IMeetingRoomScheduleMasters
        ReadOnly Property Rooms As IMeetingFacilityRooms

        ReadOnly Property FacilityLastName() As String
        ReadOnly Property FacilityScheduleMasters As IMeetingRoomScheduleMasters
        Property SessionProductId() As Long
        Property AllScheduleMasters As IMeetingRoomScheduleMasters
        Property SessionProductScheduleMasters As IMeetingRoomScheduleMasters

        ''' <summary>
        ''' HashCode is settable and is the Integer key taken by RemoveScheduleMaster here and by
        ''' RemoveLocation on IMeetingProduct.
        ''' </summary>
        Property HashCode() As Integer

        ReadOnly Property RoomScheduleDetails() As IMeetingRoomScheduleDetails

        ''' <summary>
        ''' ProductId defaults to 0 and InvSession to False when omitted. Unlike
        ''' IMeetingProduct.CreateRoomSchedule, the facility customer pair is not a parameter here.
        ''' </summary>
        Function CreateSchedule(ByVal FacilityRoomId As String, ByVal ConfigurationCode As String, ByVal StartDate As Date, ByVal EndDate As Date, Optional ByVal ProductId As Long = 0, Optional ByVal InvSession As Boolean = False) As Boolean
        Function AddScheduleMaster(ByVal ProductId As Long) As IMeetingRoomScheduleMaster
        Function RemoveScheduleMaster(ByVal HashCode As Integer) As String
        ''' <summary>
        ''' IsDetailValid returns an IMeetingRoomScheduleMaster rather than a Boolean, and SetupTime
        ''' and BreakdownTime default to 0 when omitted.
        ''' </summary>
        Function IsDetailValid(ByVal ParentProductId As Long, ByVal FacilityRoomId As String, ByVal StartDate As Date, ByVal EndDate As Date, Optional ByVal SetupTime As Integer = 0, Optional ByVal BreakdownTime As Integer = 0) As IMeetingRoomScheduleMaster
        ''' <summary>
        ''' RemoveSchedule takes FacilityRoomID before ConfigCode, and InvSession is required here
        ''' rather than optional.
        ''' </summary>
        Function RemoveSchedule(ByVal FacilityRoomID As String, ByVal ConfigCode As String, ByVal InvSession As Boolean) As Boolean

    End Interface
End Namespace
