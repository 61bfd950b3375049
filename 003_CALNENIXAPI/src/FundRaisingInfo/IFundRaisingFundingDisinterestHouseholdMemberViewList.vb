' Typed collection of household-member funding-disinterest rows; its Shadows members hide the base
' collection's untyped ones, so the default Item indexer returns
' IFundRaisingFundingDisinterestHouseholdMemberView.
Namespace FundRaisingInfo
Public Interface IFundRaisingFundingDisinterestHouseholdMemberViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingFundingDisinterestHouseholdMemberView

#End Region

#Region " Methods "


    Shadows Function CreateNew() As IFundRaisingFundingDisinterestHouseholdMemberView

    Shadows Function AddNew() As IFundRaisingFundingDisinterestHouseholdMemberView


    Shadows Function Add(ByVal Item As IFundRaisingFundingDisinterestHouseholdMemberView) As Integer

    Shadows Sub Remove(ByVal Item As IFundRaisingFundingDisinterestHouseholdMemberView)


    ''' <summary>
    ''' Takes a single disinterest ID, the same value each row exposes as
    ''' FundRaisingCustomerDisinterestId.
    ''' </summary>
    Sub Fill(ByVal FundRaisingCustomerDisinterestId As Long)


#End Region
End Interface
End Namespace
