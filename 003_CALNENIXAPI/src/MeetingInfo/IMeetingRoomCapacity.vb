' Declares the capacity of one facility room in one configuration, keyed by facility customer
' pair, room id and configuration code. It carries comments and audit stamps, plus read-only links
' to its IMeetingRoomCosts, the room's schedule masters and details, and the facility customer.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace MeetingInfo
    Public Interface IMeetingRoomCapacity
        Inherits Core.IBusinessObject

        Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer
        Property ConfigurationCode() As ICode
        Property ConfigurationCodeString() As String
        Property Capacity() As Integer
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property Costs As IMeetingRoomCosts

        Property FacilityRoomId() As String
        ReadOnly Property RoomMasters As IMeetingRoomScheduleMasters
        ReadOnly Property RoomDetails As IMeetingRoomScheduleDetails
        ''' <summary>
        ''' SessionProductId is a settable Long, next to the read-only RoomMasters and RoomDetails
        ''' collections.
        ''' </summary>
        Property SessionProductId As Long

        ReadOnly Property FacilityInfo As ICustomer
        ReadOnly Property FacilityLabelName As String

    End Interface
End Namespace
