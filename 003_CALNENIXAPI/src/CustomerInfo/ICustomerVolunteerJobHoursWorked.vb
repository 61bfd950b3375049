' Defines a record of the hours a volunteer worked on an assigned job. It holds event and job
' codes in ICode and string forms, start and end dates, and a Decimal total. It comes with a
' collection that Fill loads by the Long hours id.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerVolunteerJobHoursWorked
        Inherits IBusinessObject

        Property VolCustomerJobHoursId() As Long
        ''' <summary>
        ''' VolCustomerJobAssignmentId has the same Long type as the id of the job assignment
        ''' record, so an hours entry carries that id as a plain value.
        ''' </summary>
        Property VolCustomerJobAssignmentId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property VolEventId() As Long
        Property EventCode() As ICode
        Property EventCodeString() As String
        Property EventSubcode() As ICode
        Property EventSubcodeString() As String
        Property JobCode() As ICode
        Property JobCodeString() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property StartDate() As DateTime
        Property EndDate() As DateTime
        ''' <summary>
        ''' TotalHours is a separate settable Decimal rather than a read-only value, so it can be
        ''' written independently of StartDate and EndDate.
        ''' </summary>
        Property TotalHours() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
    End Interface

   Public Interface ICustomerVolunteerJobHoursWorkedList
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerVolunteerJobHoursWorked
      Function CreateNew() As ICustomerVolunteerJobHoursWorked
      Function AddNew() As ICustomerVolunteerJobHoursWorked
      Function Add(ByVal Item As ICustomerVolunteerJobHoursWorked) As Integer
      Sub Remove(ByVal Item As ICustomerVolunteerJobHoursWorked)
      Sub Fill(VolCustomerJobHoursId As Int64)
   End Interface
End Namespace
