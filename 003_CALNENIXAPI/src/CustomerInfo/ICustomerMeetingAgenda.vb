' Declares one agenda entry that ties a customer, an organization unit and an appointment to a
' meeting and a session. Each entry carries product ids and codes, speaker, track, type, location,
' fee and an orders-availability flag. Audit fields and the split date and time values are
' read-only. ICustomerMeetingAgendas holds these entries.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerMeetingAgenda
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MasterCustomerId() As String
        ''' <summary>
        ''' SubCustomerId and AppointmentId are Decimal here, and the collection's Fill uses the
        ''' same types, so Integer ids from other interfaces widen into them.
        ''' </summary>
        Property SubCustomerId() As Decimal
        Property AppointmentId As Decimal
        Property AppointmentTypeCode As ICode
        Property AppointmentTypeCodeString As String
        Property AppointmentStartDateTime As Date
        Property AppointmentEndDateTime As Date
        Property AppointmentTitle As String
        Property AppointmentDescription As String
        Property MeetingProductId As Decimal
        Property MeetingProductCode As String
        Property MeetingParentProductCode As String
        Property SessionProductId As Decimal
        Property SessionProductCode As String
        Property SessionParentProductCode As String
        Property SpeakerName As String
        Property SessionTrackCode As String
        Property SessionTypeCode As String
        Property SessionLocation As String
        Property SessionFee As Decimal
        Property AvailableToOrders As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' Only AppointmentStartDateTime and AppointmentEndDateTime are writable, so callers can
        ''' change the schedule only through those two properties.
        ''' </summary>
        ReadOnly Property AppointmentStartDate As Date
        ReadOnly Property AppointmentStartTime As TimeSpan
        ReadOnly Property AppointmentEndDate As Date
        ReadOnly Property AppointmentEndTime As TimeSpan
        ReadOnly Property AppointmentStartDayOfTheWeek As DayOfWeek

    End Interface
End Namespace
