' Declares a volunteer job within an event and the collection of such jobs. A job holds its
' schedule, as recurrence, a date range and seven weekday flags, along with staffing counts, an
' hourly rate, contact and location details, and rules for hours worked. EventInfo leads to the
' parent event. The job lists its assignments and unassigned volunteers and offers two
' AssignVolunteer overloads. IVolunteerEvent.VolEventJobs returns this collection type.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace VolunteerInfo

    Public Interface IVolunteerEventJob
        Inherits IBusinessObject

        ''' <summary>
        ''' VolunteerEventJobId is the job's own key, and VolunteerEventId holds the key of the
        ''' parent event that EventInfo returns.
        ''' </summary>
        Property VolunteerEventJobId() As Long
        Property VolunteerEventId() As Long

        Property OrganizationId() As String
        Property OrganizationUnitId() As String

        Property JobDescription() As String
        Property JobRecurrenceCode() As ICode
        Property JobRecurrenceCodeString() As String

        Property ScheduleTypeCode() As ICode
        Property ScheduleTypeCodeString() As String
        Property JobCategoryCode() As ICode
        Property JobCategoryCodeString() As String
        Property JobStartDate() As DateTime
        Property JobEndDate() As DateTime

        Property SecurityLevelCode() As ICode
        Property SecurityLevelCodeString() As String
        Property VolunteerLevelCode() As ICode
        Property VolunteerLevelCodeString() As String

        Property HourlyRate() As Decimal
        ''' <summary>
        ''' The four quantities are separate settable Long values with nothing here deriving one
        ''' from another: with 10 wanted and 6 assigned, the unassigned value is whatever is stored,
        ''' not a computed 4.
        ''' </summary>
        Property VolunteersQuantity() As Long
        Property VolunteersAssignedQuantity() As Long
        Property VolunteersConfirmedQuantity() As Long
        Property VolunteersUnassignedQuantity() As Long

        Property PrimaryContactMasterCustomer() As String
        Property PrimaryContactSubCustomer() As Integer
        Property PrimaryContactPhone() As String
        Property PrimaryContactEmail() As String

        Property JobLocation() As String
        Property JobLocationAddr() As String
        Property JobCity() As String
        Property JobCountryCode() As String

        Property AssignmentPermissionCode() As ICode
        Property AssignmentPermissionCodeString() As String
        Property PublishToWebFlag() As Boolean
        Property IncludeInScheduleFlag() As Boolean
        Property CheckForScheduleConflictsFlag() As Boolean
        ''' <summary>
        ''' Hours are Decimal, so values such as 7.5 are exact.
        ''' </summary>
        Property RequiredMinimumHours() As Decimal
        Property UpdateHoursWorkedFlag() As Boolean
        Property DefaultDailyHoursQuantity() As Decimal
        Property UpdateHoursRuleCode() As ICode
        Property UpdateHoursRuleCodeString() As String

        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' There is one Boolean for each weekday, seven in all, from Monday through Sunday.
        ''' </summary>
        Property MondayFlag() As Boolean
        Property TuesdayFlag() As Boolean
        Property WednesdayFlag() As Boolean
        Property ThursdayFlag() As Boolean
        Property FridayFlag() As Boolean
        Property SaturdayFlag() As Boolean
        Property SundayFlag() As Boolean

        Property JobCode() As String
        Property JobStateCode() As ICode
        Property JobStateCodeString() As String
        Property EventCode() As String
        Property EventSubCode() As String


        ''' <summary>
        ''' UnassignedVolunteers is a customer collection, while JobAssignments holds assignment
        ''' records; both properties are read-only.
        ''' </summary>
        ReadOnly Property UnassignedVolunteers() As ICustomers
        ReadOnly Property JobAssignments() As ICustomerVolunteerJobAssignments
        ReadOnly Property EventInfo() As IVolunteerEvent
        Property AbstractCallCode() As String
        Property SubmissionTypeCode() As String
        ''' <summary>
        ''' This overload assigns one volunteer by master and sub customer id, and the next one
        ''' takes an array of strings; both also take an assignment status string and return a
        ''' Boolean.
        ''' </summary>
        Function AssignVolunteer(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal AssignmentStatus As String) As Boolean
        Function AssignVolunteer(ByVal Volunteers As String(), ByVal AssignmentStatus As String) As Boolean

    End Interface

    Public Interface IVolunteerEventJobs
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IVolunteerEventJob

        Overloads Function CreateNew() As IVolunteerEventJob
        Overloads Function AddNew() As IVolunteerEventJob
        Overloads Function Add(ByVal Item As IVolunteerEventJob) As Integer
        Overloads Sub Remove(ByVal Item As IVolunteerEventJob)

        ''' <summary>
        ''' Fill takes a job id, whereas IVolunteerEvents.Fill takes an event id.
        ''' </summary>
        Overloads Sub Fill(ByVal VolunteerEventJobId As Long)

    End Interface

End Namespace
