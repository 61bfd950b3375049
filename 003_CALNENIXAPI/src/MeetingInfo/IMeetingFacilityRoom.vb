' A meeting room within a facility, given by a facility customer pair and a FacilityRoomId. It
' holds room type, Integer dimensions, comments, visibility, default set-up and break-down times
' and a conflict-check flag. Read-only collections expose capacities, costs and schedule masters
' and details. Two Boolean functions report whether orders or products are associated with the
' room.
Option Strict Off
Option Explicit On

Namespace MeetingInfo
	Public Interface IMeetingFacilityRoom
		Inherits CALNENIX.API.Core.IBusinessObject
		Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer
        Property Description() As String
        Property RoomTypeCode() As CALNENIX.API.Core.ICode
        Property RoomTypeCodeString() As String
        Property Length() As Integer
        Property Width() As Integer
        Property Comments() As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property RoomCapacities() As IMeetingRoomCapacities
        ReadOnly Property RoomScheduleDetails() As IMeetingRoomScheduleDetails
        ReadOnly Property RoomScheduleMasters() As IMeetingRoomScheduleMasters
        Property FacilityRoomId() As String
        ''' <summary>
        ''' RoomSquareArea is a read-only Decimal that sits beside the settable Integer Length and
        ''' Width.
        ''' </summary>
        ReadOnly Property RoomSquareArea() As Decimal
        ReadOnly Property RoomCosts() As IMeetingRoomCosts
        Property Visible() As Boolean
        Property DefaultSetUpTime() As Integer
        Property DefaultBreakDownTime() As Integer
        Property EnforceConflictCheckFlag() As Boolean
        ''' <summary>
        ''' Both association checks take no arguments, so they answer only for this room instance.
        ''' </summary>
        Function IsOrderAssociatedWithRoom() As Boolean
        Function IsProductAssociatedWithRoom() As Boolean        
    End Interface
End Namespace
