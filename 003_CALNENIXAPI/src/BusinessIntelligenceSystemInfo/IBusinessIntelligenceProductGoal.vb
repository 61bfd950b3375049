' Declares a product goal record with the same Int64 yearly, monthly and range goal fields as the
' membership goal, but keyed by product id and category. ProductInfo is imported for the IProduct
' type of its read-only product object. The collection is indexed by position and filled by
' product id and category key.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Namespace BusinessIntelligenceSystemInfo
Public Interface IBusinessIntelligenceProductGoal
    Inherits IBusinessObject

    ''' <summary>
    ''' ProductId and CategoryKey can be set, while the ProductInfo and DimCategoryInfo objects
    ''' below are read-only.
    ''' </summary>
    Property ProductId As Int64
    Property CategoryKey As Int64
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
    Property GoalLowRange As Int64
    Property GoalMediumRange As Int64
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64
    ReadOnly Property ProductInfo As IProduct
    ReadOnly Property DimCategoryInfo As IBusinessIntelligenceDimCategory

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about BusinessIntelligenceProductGoals
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     ProductId= Product id
'''     CategoryKey= Category key
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceProductGoals
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceProductGoal
    Function CreateNew() As IBusinessIntelligenceProductGoal
    Function AddNew() As IBusinessIntelligenceProductGoal
    Function Add(ByVal Item As IBusinessIntelligenceProductGoal) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceProductGoal)
    ''' <summary>
    ''' Both filter values are Long, which matches the Int64 properties they correspond to.
    ''' </summary>
    Sub Fill(ProductId As Long,
               CategoryKey As Long)

End Interface
End Namespace
