' Declares a read-only search result row for meeting room schedules, plus a typed collection of
' those rows. The row interface has getters only, so callers cannot change a row through it. Each
' code value appears twice, as an ICode and as a matching String property.
Imports CALNENIX.API.Core

Namespace MeetingInfo

  Public Interface IMeetingRoomScheduleSearchView
    Inherits CALNENIX.API.Core.IBusinessObject

    ReadOnly Property MeetingRoomScheduleMasterId() As Long
    ReadOnly Property ShipMasterCustomerId() As String
    ReadOnly Property ShipSubCustomerId() As Integer
    ReadOnly Property CustomerName() As String
    ReadOnly Property CustomerLastFirstName() As String
    ReadOnly Property PrimaryContact() As String
    ReadOnly Property StartDatetime() As Date
    ReadOnly Property ReservationStartDate() As Date
    ReadOnly Property EndDatetime() As Date
    ReadOnly Property ReservationEndDate() As Date
    ReadOnly Property FacilityMasterCustomer() As String
    ReadOnly Property FacilitySubCustomer() As Integer
    ReadOnly Property FacilityName() As String
    ReadOnly Property FacilityLastFirstName() As String
    ''' <summary>
    ''' FacilityRoomId, RoomReservationStatusCode and LineStatusCode each come paired with a String
    ''' counterpart, so a caller can read either form.
    ''' </summary>
    ReadOnly Property FacilityRoomId() As ICode
    ReadOnly Property FacilityRoomIdString() As String
    ReadOnly Property RoomName() As String
    ReadOnly Property RoomReservationStatusCode() As ICode
    ReadOnly Property RoomReservationStatusCodeString() As String
    ReadOnly Property OrderNumber() As String
    ''' <summary>
    ''' OrderLineNumber is Decimal, not Integer, which is the same type the membership interfaces
    ''' use for order lines.
    ''' </summary>
    ReadOnly Property OrderLineNumber() As Decimal
    ReadOnly Property LineStatusCode() As ICode
    ReadOnly Property LineStatusCodeString() As String
  End Interface

  ''' <summary>
  ''' Unlike the schedule master collection, this list declares no Fill of its own.
  ''' </summary>
  Public Interface IMeetingRoomScheduleSearchViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMeetingRoomScheduleSearchView
    Function CreateNew() As IMeetingRoomScheduleSearchView
    Function AddNew() As IMeetingRoomScheduleSearchView
    Function Add(ByVal Item As IMeetingRoomScheduleSearchView) As Integer
    Sub Remove(ByVal Item As IMeetingRoomScheduleSearchView)
  End Interface

End Namespace
