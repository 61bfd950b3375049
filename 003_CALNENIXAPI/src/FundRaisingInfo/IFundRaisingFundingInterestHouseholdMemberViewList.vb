' Typed collection of household-member funding-interest rows; its Shadows members hide the base
' collection's untyped ones, so the default Item indexer returns
' IFundRaisingFundingInterestHouseholdMemberView.
Namespace FundRaisingInfo
Public Interface IFundRaisingFundingInterestHouseholdMemberViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingFundingInterestHouseholdMemberView

#End Region

#Region " Methods "


    Shadows Function CreateNew() As IFundRaisingFundingInterestHouseholdMemberView

    Shadows Function AddNew() As IFundRaisingFundingInterestHouseholdMemberView


    Shadows Function Add(ByVal Item As IFundRaisingFundingInterestHouseholdMemberView) As Integer

    Shadows Sub Remove(ByVal Item As IFundRaisingFundingInterestHouseholdMemberView)


    ''' <summary>
    ''' Takes one interest ID, the value each row exposes as FundRaisingCustomerInterestId.
    ''' </summary>
    Sub Fill(ByVal FundRaisingCustomerInterestId As Long)


#End Region
End Interface
End Namespace
