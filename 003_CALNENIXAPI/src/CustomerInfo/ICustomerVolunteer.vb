' Defines the volunteer profile attached to a customer within an organization and unit. Beyond its
' own settable fields, it exposes read-only child collections for job assignments, qualifying
' activities, references, service histories, skills, interests and evaluations. It also exposes
' read-only ICustomer objects through RecruitedBy and VolunteerCustomerInfo. No list interface for
' volunteer profiles is declared alongside it, and CreateVolunteerManagerRelationship is its only
' method.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerVolunteer
      Inherits IBusinessObject

      ' Volunteer Info
      Property OrganizationId() As String
      Property OrganizationUnitId() As String
      Property MasterCustomerId() As String
      Property SubCustomerId() As Integer
      Property InterviewDate() As DateTime
      Property ApplicationDate() As DateTime
      Property VolunteerTypeCode() As ICode
      Property VolunteerTypeCodeString() As String
      Property VolunteerClassCode() As ICode
      Property VolunteerClassCodeString() As String
      Property VolunteerReasonCode() As ICode
      Property VolunteerReasonCodeString() As String
      Property SecurityLevelCode() As ICode
      Property SecurityLevelCodeString() As String
      Property VolunteerLevelCode() As ICode
      Property VolunteerLevelCodeString() As String
      Property VolunteerLevelDate() As DateTime
      Property VolunteerStatusCode() As ICode
      Property VolunteerStatusCodeString() As String
      Property VolunteerStatusDate() As DateTime
      Property TerminationReasonCode() As ICode
      Property TerminationReasonCodeString() As String
      Property BestCallTimeCode() As ICode
      Property BestCallTimeCodeString() As String
      Property VolunteerExperienceCode() As ICode
      Property VolunteerExperienceCodeString() As String
      Property ExperienceUpdateDate() As DateTime
      Property VolunteerAvailabilityCode() As ICode
      Property VolunteerAvailabilityCodeString() As String
      ''' <summary>
      ''' Availability is held as fourteen independent flags, one AM and one PM for each day from
      ''' Monday to Sunday, so any mix of half-days can be set.
      ''' </summary>
      Property AvailableMondayAmFlag() As Boolean
      Property AvailableMondayPmFlag() As Boolean
      Property AvailableTuesdayAmFlag() As Boolean
      Property AvailableTuesdayPmFlag() As Boolean
      Property AvailableWednesdayAmFlag() As Boolean
      Property AvailableWednesdayPmFlag() As Boolean
      Property AvailableThursdayAmFlag() As Boolean
      Property AvailableThursdayPmFlag() As Boolean
      Property AvailableFridayAmFlag() As Boolean
      Property AvailableFridayPmFlag() As Boolean
      Property AvailableSaturdayAmFlag() As Boolean
      Property AvailableSaturdayPmFlag() As Boolean
      Property AvailableSundayAmFlag() As Boolean
      Property AvailableSundayPmFlag() As Boolean
      ''' <summary>
      ''' The recruiter is stored here as a settable customer id pair, alongside the read-only
      ''' RecruitedBy property of type ICustomer further down.
      ''' </summary>
      Property RecruitedByMasterCustomerId() As String
      Property RecruitedBySubCustomerId() As Integer
      Property DriversLicenseNumber() As String
      Property PreferredVolunteerLocation() As String
      Property LocationNotPreferred() As String
      Property VolunteerInitialBeginDate() As DateTime
      ''' <summary>
      ''' The lifetime and annual hour totals are Decimal, so fractional hours are kept.
      ''' VolunteerHoursUpdateDate stands next to them as a separate settable date.
      ''' </summary>
      Property LifetimeVolunteerHours() As Decimal
      Property AnnualVolunteerHours() As Decimal
      Property VolunteerHoursUpdateDate() As DateTime
      Property LastVolunteerDate() As DateTime
      Property HighestAnnualRecognitionCode() As ICode
      Property HighestAnnualRecognitionCodeString() As String
      Property AnnualRecognitionAwardDate() As DateTime
      Property HighestLifetimeRecognitionCode() As ICode
      Property HighestLifetimeRecognitionCodeString() As String
      Property LifetimeRecognitionAwardDate() As DateTime
      Property CreationSourceCode() As ICode
      Property CreationSourceCodeString() As String
      Property PermissionLevelCode() As ICode
      Property PermissionLevelCodeString() As String
      Property Comments() As String
      ReadOnly Property AddedBy As String
      ReadOnly Property AddedOn As DateTime
      ReadOnly Property ChangedBy As String
      ReadOnly Property ChangedOn As DateTime
      ''' <summary>
      ''' Int64 is the same type as Long in Visual Basic, so this matches the Long concurrency ids
      ''' of the sibling records.
      ''' </summary>
      ReadOnly Property ConcurrencyId As Int64

      ' collections
      ReadOnly Property JobAssignments() As ICustomerVolunteerJobAssignments
      ReadOnly Property QualifActivities() As ICustomerVolunteerQualifActivities
      ReadOnly Property References() As ICustomerVolunteerReferences
      ReadOnly Property ServiceHistories() As ICustomerVolunteerServiceHistories
      ReadOnly Property Skills() As ICustomerVolunteerSkills
      ReadOnly Property Interests() As ICustomerVolunteerInterests
      ReadOnly Property RecruitedBy() As ICustomer
      ReadOnly Property ManagerName() As String
      ReadOnly Property VolunteerCustomerInfo() As ICustomer

      ''' <summary>
      ''' Like the other coded fields here, the drivers license state is offered both as an ICode
      ''' and as a string.
      ''' </summary>
      Property DriversLicenseStateCode() As ICode

      Property DriversLicenseStateCodeString() As String

      Property DriversLicenseExpirationDate() As DateTime


      Property TerminationDate() As DateTime

      Property TerminationComments() As String

      ReadOnly Property Evaluations() As ICustomerVolunteerEvaluations
      ''' <summary>
      ''' Two assignment collections exist here: JobAssignments uses
      ''' ICustomerVolunteerJobAssignments, while this property is an
      ''' ICustomerJobAssignmentViewList, which is a different list type.
      ''' </summary>
      ReadOnly Property VolunteerJobAssignments() As ICustomerJobAssignmentViewList

      ''' <summary>
      ''' This method takes the manager's customer id pair and returns a Boolean, so callers should
      ''' check the result rather than assume the relationship was created.
      ''' </summary>
      Function CreateVolunteerManagerRelationship(ManagerMasterCustomerId As String, ManagerSubCustomerId As Integer) As Boolean
   End Interface

End Namespace
