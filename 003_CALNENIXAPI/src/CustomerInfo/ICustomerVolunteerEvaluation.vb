' Defines an evaluation of a volunteer by a user, with an overall score code, evaluation period
' dates and comments, scoped to organization and unit. It comes with a collection that Fill loads
' by the evaluation id.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerVolunteerEvaluation
      Inherits IBusinessObject

      'property CustomerVolunteerEvaluationId
      Property CustomerVolunteerEvaluationId() As Long

      Property OrganizationId() As String
      Property OrganizationUnitId() As String
      Property MasterCustomerId() As String
      Property SubCustomerId() As Integer
      Property EvaluationDate() As DateTime
      Property EvaluatedByUserId() As String
      Property OverallEvaluationScoreCode() As ICode
      Property OverallEvaluationScoreCodeString() As String
      Property EvaluationPeriodBeginDate() As DateTime
      Property EvaluationPeriodEndDate() As DateTime
      Property EvaluationComments() As String
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ReadOnly Property ConcurrencyId() As Long

      ''' <summary>
      ''' The evaluator appears both as the settable EvaluatedByUserId string and as this read-only
      ''' user object from the PersonaSecurityInfo namespace.
      ''' </summary>
      ReadOnly Property EvaluatorInfo() As CALNENIX.API.PersonaSecurityInfo.IPersonaSecurityUser

   End Interface


   Public Interface ICustomerVolunteerEvaluations
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerVolunteerEvaluation
      Function CreateNew() As ICustomerVolunteerEvaluation
      Function AddNew() As ICustomerVolunteerEvaluation
      Function Add(ByVal Item As ICustomerVolunteerEvaluation) As Integer
      Sub Remove(ByVal Item As ICustomerVolunteerEvaluation)

      ''' <summary>
      ''' Int64 here and the Long CustomerVolunteerEvaluationId property are the same type.
      ''' </summary>
      Sub Fill(CustomerVolunteerEvaluationId As Int64)
   End Interface
End Namespace
