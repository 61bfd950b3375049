' Declares requirement options on a meeting room schedule and their collection, which Fill loads
' from a single FacilityRoomScheduleOptionId. Each option ties to its schedule through
' MeetingRoomScheduleMasterId. It carries a requirement code and subcode, each as ICode and as
' String, along with a quantity and its own date range.
Imports CALNENIX.API.Core

Namespace FacilityInfo

    Public Interface IFacilityRoomScheduleOptions
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFacilityRoomScheduleOption
        Function CreateNew() As IFacilityRoomScheduleOption
        Overloads Function AddNew() As IFacilityRoomScheduleOption
        Overloads Function Add(ByVal Item As IFacilityRoomScheduleOption) As Integer
        Overloads Sub Remove(ByVal Item As IFacilityRoomScheduleOption)

        Overloads Sub Fill(ByVal FacilityRoomScheduleOptionId As Long)

    End Interface

    Public Interface IFacilityRoomScheduleOption
        Inherits IBusinessObject

        Property FacilityRoomScheduleOptionId() As Long
        Property MeetingRoomScheduleMasterId() As Long
        Property RequirementCode() As ICode
        Property RequirementCodeString() As String
        Property RequirementSubcode() As ICode
        Property RequirementSubcodeString() As String
        ''' <summary>
        ''' Quantity is Long, and OptionStartDate and OptionEndDate are Date; the contract sets no
        ''' order between the two dates.
        ''' </summary>
        Property Quantity() As Long
        Property OptionStartDate() As Date
        Property OptionEndDate() As Date
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

    End Interface


End Namespace
