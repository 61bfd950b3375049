' Typed collection of household-member goal rows, each carrying goal dates, amounts and fund,
' appeal and campaign links; its Shadows members hide the base collection's untyped ones.
Namespace FundRaisingInfo
Public Interface IFundRaisingGoalHouseholdMemberViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingGoalHouseholdMemberView

#End Region

#Region " Methods "


  Shadows Function CreateNew() As IFundRaisingGoalHouseholdMemberView

    Shadows Function AddNew() As IFundRaisingGoalHouseholdMemberView


    Shadows Function Add(ByVal Item As IFundRaisingGoalHouseholdMemberView) As Integer

    Shadows Sub Remove(ByVal Item As IFundRaisingGoalHouseholdMemberView)

    ''' <summary>
    ''' Keyed by one goal ID, which each row exposes as FundRaisingCustomerGoalId.
    ''' </summary>
    Sub Fill(ByVal FundRaisingCustomerGoalId As Long)

#End Region
End Interface
End Namespace
