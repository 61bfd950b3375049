' Typed collection of IFundRaisingCustomerGoal objects. Shadows members return goals rather than
' base-collection objects, and Fill loads by a single Long goal id.
Option Strict Off
Imports CALNENIX.API.Core
Namespace FundRaisingInfo
  Public Interface IFundRaisingCustomerGoals
    Inherits IBusinessObjectCollection
    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCustomerGoal
    Shadows Function AddNew() As IFundRaisingCustomerGoal
    Shadows Function CreateNew() As IFundRaisingCustomerGoal
    Shadows Function Add(ByVal Item As IFundRaisingCustomerGoal) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingCustomerGoal)
    Sub Fill(ByVal FundRaisingCustomerGoalId As Long)
  End Interface
End Namespace
