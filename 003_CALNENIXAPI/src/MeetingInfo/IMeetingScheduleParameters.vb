Imports CALNENIX.API.Core

Namespace MeetingInfo

  ''' <summary>
  ''' Fill takes one MeetingScheduleParameterId.
  ''' </summary>
  Public Interface IMeetingScheduleParameters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMeetingScheduleParameter
    Function CreateNew() As IMeetingScheduleParameter
    Function AddNew() As IMeetingScheduleParameter
    Function Add(ByVal Item As IMeetingScheduleParameter) As Integer
    Sub Remove(ByVal Item As IMeetingScheduleParameter)
    Sub Fill(ByVal MeetingScheduleParameterId As Long)
  End Interface

  ''' <summary>
  ''' Recurrence settings for one room reservation, linked by ReservationId. The daily, weekly,
  ''' monthly and multiday fields all sit on one record. Each weekday is its own Boolean, so any
  ''' combination of days can be set.
  ''' </summary>
  Public Interface IMeetingScheduleParameter
    Inherits CALNENIX.API.Core.IBusinessObject

    '''<summary>
    '''MeetingScheduleParameterId
    '''</summary>
    Property MeetingScheduleParameterId() As Long

    '''<summary>
    '''ReservationId
    '''</summary>
    Property ReservationId() As Long

    '''<summary>
    '''ReccurrencePattern
    '''</summary>
    Property RecurrencePattern() As ICode
    ''' <summary>
    ''' Every ICode property here has a String twin, and both are settable.
    ''' </summary>
    Property RecurrencePatternString() As String

    '''<summary>
    '''DailyRecurrMethod
    '''</summary>
    Property DailyRecurMethod() As ICode
    Property DailyRecurMethodString() As String

    '''<summary>
    '''DailyRecurEvery
    '''</summary>
    Property DailyRecurEvery() As Integer

    '''<summary>
    '''MonthlyRecurMethod
    '''</summary>
    Property MonthlyRecurMethod() As ICode
    Property MonthlyRecurMethodString() As String

    '''<summary>
    '''MonthlyNthDayNum
    '''</summary>
    Property MonthlyNthDayNum() As Integer

    '''<summary>
    '''MonthlyNthMonth
    '''</summary>
    Property MonthlyNthMonth() As Integer

    '''<summary>
    '''MonthlyNthCode
    '''</summary>
    Property MonthlyNthCode() As ICode
    Property MonthlyNthCodeString() As String

    '''<summary>
    '''MonthlyNthDayCode
    '''</summary>
    Property MonthlyNthDayCode() As ICode
    Property MonthlyNthDayCodeString() As String

    '''<summary>
    '''MonthlyNthMonth2
    '''</summary>
    Property MonthlyNthMonth2() As Integer

    '''<summary>
    '''WeeklyEveryNth
    '''</summary>
    Property WeeklyEveryNth() As Integer

    '''<summary>
    '''WeeklyMondayFlag
    '''</summary>
    Property WeeklyMondayFlag() As Boolean

    '''<summary>
    '''WeeklyTuesdayFlag
    '''</summary>
    Property WeeklyTuesdayFlag() As Boolean

    '''<summary>
    '''WeeklyWednesdayFlag
    '''</summary>
    Property WeeklyWednesdayFlag() As Boolean

    '''<summary>
    '''WeeklyThursdayFlag
    '''</summary>
    Property WeeklyThursdayFlag() As Boolean

    '''<summary>
    '''WeeklyFridayFlag
    '''</summary>
    Property WeeklyFridayFlag() As Boolean

    '''<summary>
    '''WeeklySaturdayFlag
    '''</summary>
    Property WeeklySaturdayFlag() As Boolean

    '''<summary>
    '''WeeklySundayFlag
    '''</summary>
    Property WeeklySundayFlag() As Boolean

    '''<summary>
    '''MultidayStartDate
    '''</summary>
    Property MultidayStartDate() As Date

    '''<summary>
    '''MultidayEndDate
    '''</summary>
    Property MultidayEndDate() As Date

    '''<summary>
    '''Added by
    '''</summary>
    ReadOnly Property AddedBy() As String

    '''<summary>
    '''Added on
    '''</summary>
    ReadOnly Property AddedOn() As Date

    '''<summary>
    '''Changed by
    '''</summary>
    ReadOnly Property ChangedBy() As String

    '''<summary>
    '''Changed on
    '''</summary>
    ReadOnly Property ChangedOn() As Date

    '''<summary>
    '''Concurrency id
    '''</summary>
    ReadOnly Property ConcurrencyId() As Int64
    ''' <summary>
    ''' Read-only room schedule rows reached from this parameter record.
    ''' </summary>
    ReadOnly Property RoomScheduleMasters As IMeetingRoomScheduleMasters

  End Interface


End Namespace
