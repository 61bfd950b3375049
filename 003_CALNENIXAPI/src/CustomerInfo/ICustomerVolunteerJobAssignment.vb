' Defines a volunteer's assignment to a job at a volunteer event, scoped to organization and unit.
' It records status, scheduling ids, weekday flags, attendance and performance scores, and
' comments, and comes with a collection that Fill loads by the Long assignment id. The related
' event, job and customer objects are exposed read-only, with the event and job types coming from
' the VolunteerInfo namespace.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerVolunteerJobAssignment
      Inherits IBusinessObject

      'property VolCustomerJobAssignmentId
      Property VolCustomerJobAssignmentId() As Long

      Property OrganizationId() As String
      Property OrganizationUnitId() As String
      ' Event Info
      Property VolEventId() As Long
      ' Customer
      Property MasterCustomerId() As String
      Property SubCustomerId() As Integer
      Property AssignmentStatusCode() As ICode
      Property AssignmentStatusCodeString() As String
      ''' <summary>
      ''' This read-only string sits beside the settable AssignmentStatusDate below, so only the
      ''' Date property can be assigned through this interface.
      ''' </summary>
      ReadOnly Property AssignmentStatusDateString() As String

      'property AssignmentStatusDate
      Property AssignmentStatusDate() As Date
      ''' <summary>
      ''' FulfillingJobPercentage is a Decimal, so fractional percentages can be held.
      ''' </summary>
      Property FulfillingJobPercentage() As Decimal
      Property JobScheduleId() As Long
      Property JobAssignmentComments() As String
      Property AttendanceScoreCode() As ICode
      Property AttendanceScoreCodeString() As String
      Property JobPerformanceScoreCode() As ICode
      Property JobPerformanceScoreCodeString() As String
      Property EvaluationComments() As String
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ReadOnly Property ConcurrencyId() As Long

      ''' <summary>
      ''' The job is reachable read-only as an IVolunteerEventJob. The JobCode property that follows
      ''' is a plain String, unlike the ICode JobCode of the hours-worked record.
      ''' </summary>
      ReadOnly Property JobInfo() As CALNENIX.API.VolunteerInfo.IVolunteerEventJob

      'property JobCode
      Property JobCode() As String

      ReadOnly Property EventInfo() As CALNENIX.API.VolunteerInfo.IVolunteerEvent

      ''' <summary>
      ''' These are seven independent Boolean flags, one for each weekday, so any combination of
      ''' days can be set for an assignment.
      ''' </summary>
      Property MondayFlag() As Boolean
      Property TuesdayFlag() As Boolean
      Property WednesdayFlag() As Boolean
      Property ThursdayFlag() As Boolean
      Property FridayFlag() As Boolean
      Property SaturdayFlag() As Boolean
      Property SundayFlag() As Boolean
      ReadOnly Property CustomerInfo() As ICustomer
      ReadOnly Property CustomerLabelName As String

      ''' <summary>
      ''' VolunteerEventJobId is a settable Long, while the job object itself is available only
      ''' through the read-only JobInfo.
      ''' </summary>
      Property VolunteerEventJobId() As Long
      ReadOnly Property EmployerMasterCustomerId() As String
      ReadOnly Property EmployerSubCustomerId() As Integer

   End Interface

   Public Interface ICustomerVolunteerJobAssignments
      Inherits IBusinessObjectCollection
      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerVolunteerJobAssignment
      Function CreateNew() As ICustomerVolunteerJobAssignment
      Function AddNew() As ICustomerVolunteerJobAssignment
      Function Add(ByVal Item As ICustomerVolunteerJobAssignment) As Integer
      Sub Remove(ByVal Item As ICustomerVolunteerJobAssignment)
      Sub Fill(VolCustomerJobAssignmentId As Int64)
   End Interface
End Namespace
