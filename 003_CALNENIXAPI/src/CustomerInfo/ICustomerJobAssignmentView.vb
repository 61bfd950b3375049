Imports CALNENIX.API.Core

Namespace CustomerInfo

	''' <summary>
	''' Read-only view of one volunteer job assignment: event, job, status, dates and the days
	''' worked.
	''' </summary>
	Public Interface ICustomerJobAssignmentView
		Inherits IBusinessObject

#Region " Properties "

		ReadOnly Property VolCustomerJobAssignmentId As Long
		ReadOnly Property EventCode As ICode
		ReadOnly Property EventCodeString As String
		''' <summary>
		''' Event, job, category and status each come as an ICode and String pair, and also have a
		''' separate description.
		''' </summary>
		ReadOnly Property JobCode As ICode
		ReadOnly Property JobCodeString As String
		ReadOnly Property JobCategoryCode As ICode
		ReadOnly Property JobCategoryCodeString As String
		ReadOnly Property JobLocation As String
		ReadOnly Property AssignmentStatusCode As ICode
		ReadOnly Property AssignmentStatusCodeString As String
		ReadOnly Property JobStartDate As Date
		ReadOnly Property JobEndDate As Date

		ReadOnly Property EventDescription As String
		ReadOnly Property AssignmentStatusDescription As String
		ReadOnly Property JobDescription As String

		''' <summary>
		'''	If the volunteer is available to work on this particular day,
		''' this flag is set to Y. 
		''' </summary>
		''' <value>Y/N flag</value>
		''' <returns>Y/N flag</returns>
		''' <remarks></remarks>
		ReadOnly Property MondayFlag As Boolean
		''' <summary>
		''' Every day flag is a Boolean, so the Y described above reads as True.
		''' </summary>
		ReadOnly Property TuesdayFlag As Boolean
		ReadOnly Property WednesdayFlag As Boolean
		ReadOnly Property ThursdayFlag As Boolean
		ReadOnly Property FridayFlag As Boolean
		ReadOnly Property SaturdayFlag As Boolean
		ReadOnly Property SundayFlag As Boolean

		''' <summary>
		''' This represent the percentage of the job that is fulfilled 
		''' by this volunteer based on the time schedule for this volunteer.
		'''	For example : Let's assume that the volunteer needs to work 
		'''	3 days per week ( which is equivalent to 70% of the whole 
		''' volunteer event period ) , then the JobPercentage will be a number of 70 ( % ).
		''' </summary>
		''' <value>Decimal number</value>
		''' <returns>Decimal number</returns>
		''' <remarks></remarks>
		ReadOnly Property FulfillingJobPercentage As Decimal

		''' <summary>
		''' MasterCustomerId and SubCustomerId are a String and Integer pair, as on the household
		''' member.
		''' </summary>
		ReadOnly Property MasterCustomerId As String
		ReadOnly Property SubCustomerId As Integer
		''' <summary>
		''' VolEventId, VolunteerEventJobId and VolCustomerJobAssignmentId are three different Long
		''' ids.
		''' </summary>
		ReadOnly Property VolEventId As Long
		ReadOnly Property VolunteerLevelCode As ICode
		ReadOnly Property VolunteerLevelCodeString As String
		ReadOnly Property OrganizationId As String
		ReadOnly Property OrganizationUnitId As String

		''' <summary>
		''' User comments regarding this assigned task
		''' </summary>
		''' <value>Alphanumeric</value>
		''' <returns>Alphanumeric</returns>
		''' <remarks></remarks>
		Property JobAssignmentComments As String
		''' <summary>
		''' JobAssignmentComments above is the only writable member of this view.
		''' </summary>
		ReadOnly Property VolunteerEventJobId As Long

#End Region

	End Interface

End Namespace
