' Declares a view joining household members with appeal activity records, and its collection,
' whose Fill takes a CustomerActivityId. No member of the view has a setter. Each field carries a
' trailing tag comment marking its group. Several fields that IFundRaisingAppealActivity holds as
' Strings appear here as ICode and String pairs.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingAppealActivityHouseholdMemberViewList
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAppealActivityHouseholdMemberView
        Function CreateNew() As IFundRaisingAppealActivityHouseholdMemberView
        Overloads Function AddNew() As IFundRaisingAppealActivityHouseholdMemberView
        Overloads Function Add(ByVal Item As IFundRaisingAppealActivityHouseholdMemberView) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingAppealActivityHouseholdMemberView)

        Overloads Sub Fill(ByVal CustomerActivityId As Long)
    End Interface

    Public Interface IFundRaisingAppealActivityHouseholdMemberView
        Inherits IBusinessObject

        ''' <summary>
        ''' CustomerHouseholdMemberId is a Long while CustomerHouseholdId is a String, so the two
        ''' ids cannot be compared or swapped directly.
        ''' </summary>
        ReadOnly Property CustomerHouseholdMemberId() As Long 'CHM
        ReadOnly Property CustomerHouseholdId() As String 'CM
        ReadOnly Property LastFirstName() As String 'CHM
        ReadOnly Property CustomerActivityId() As Long 'CA
        ReadOnly Property OrganizationId() As String 'CA
        ReadOnly Property OrganizationUnitId() As String 'CA
        ReadOnly Property MasterCustomerId() As String 'CA
        ReadOnly Property SubCustomerId() As Integer 'CA
        ReadOnly Property ActivityDate() As Date 'CA
        ReadOnly Property FundRaisingAppealActivityId() As Long 'CA
        ReadOnly Property AppealActivityCode() As Core.ICode 'CA
        ReadOnly Property AppealActivityCodeString() As String 'CA
        ReadOnly Property Comments() As String 'CA
        ReadOnly Property KeyCode() As String 'FRAA
        ReadOnly Property Description() As String 'FRAA
        ''' <summary>
        ''' Appeal, Campaign and Fund are ICode here, each with a String twin, whereas
        ''' IFundRaisingAppealActivity declares them as plain settable Strings.
        ''' </summary>
        ReadOnly Property Appeal() As ICode 'FRAA
        ReadOnly Property AppealString() As String 'FRAA
        ReadOnly Property Campaign() As ICode 'FRAA
        ReadOnly Property CampaignString() As String 'FRAA
        ReadOnly Property Fund() As ICode 'FRAA
        ReadOnly Property FundString() As String 'FRAA
        ReadOnly Property ListCode() As String 'FRAA
        ReadOnly Property MarketCode() As String 'FRAA
    End Interface

End Namespace
