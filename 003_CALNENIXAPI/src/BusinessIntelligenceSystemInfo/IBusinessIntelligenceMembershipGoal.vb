' Declares a membership goal record keyed by organization, unit, member group, level and category.
' It holds a yearly goal, twelve monthly goals and two range thresholds, all as Int64. The
' collection is filled by the same five key values, and each record also exposes its category
' dimension row read-only.
Imports CALNENIX.API.Core
Namespace BusinessIntelligenceSystemInfo
Public Interface IBusinessIntelligenceMembershipGoal
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    ''' <summary>
    ''' The member group is an ICode with a separate String form beside it, and Fill takes the
    ''' member group as a String, not as an ICode.
    ''' </summary>
    Property MemberGroup As ICode
    Property MemberGroupString As String
    Property Level1 As String
    Property CategoryKey As Int64
    ''' <summary>
    ''' Goal values are whole Int64 numbers: one for the year and one for each month from January to
    ''' December.
    ''' </summary>
    Property YearGoalValue As Int64
    Property JanGoalValue As Int64
    Property FebGoalValue As Int64
    Property MarGoalValue As Int64
    Property AprGoalValue As Int64
    Property MayGoalValue As Int64
    Property JunGoalValue As Int64
    Property JulGoalValue As Int64
    Property AugGoalValue As Int64
    Property SepGoalValue As Int64
    Property OctGoalValue As Int64
    Property NovGoalValue As Int64
    Property DecGoalValue As Int64
    ''' <summary>
    ''' This contract enforces no ordering between GoalLowRange and GoalMediumRange.
    ''' </summary>
    Property GoalLowRange As Int64
    Property GoalMediumRange As Int64
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64
    ''' <summary>
    ''' Read-only category dimension object, typed as the record whose own key is Int64 like
    ''' CategoryKey above.
    ''' </summary>
    ReadOnly Property DimCategoryInfo As IBusinessIntelligenceDimCategory

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about BusinessIntelligenceMembershipGoals
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     MemberGroup= Member group
'''     Level1= Level 1 description
'''     CategoryKey= Category key
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceMembershipGoals
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceMembershipGoal
    Function CreateNew() As IBusinessIntelligenceMembershipGoal
    Function AddNew() As IBusinessIntelligenceMembershipGoal
    Function Add(ByVal Item As IBusinessIntelligenceMembershipGoal) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceMembershipGoal)
    Sub Fill(OrganizationId As String,
               OrganizationUnitId As String,
               MemberGroup As String,
               Level1 As String,
               CategoryKey As Long)

End Interface
End Namespace
