' Declares a household: a named group of customers with its own class, status and constituent
' customer, a member list with a head of household, an address, and communication records. Members
' are added by customer master and sub id, and afterwards are referred to by their Long
' CustomerHouseholdMemberId to change the head or remove them. Many read-only properties expose
' roll-up lists of the members' fund raising, committee, volunteer, membership, comment and
' activity data, typed as ...HouseholdMemberViewList and similar. Address and communication upkeep
' is done through explicit calls such as UpdateHouseholdAddress and CreateHouseholdCommunication,
' apart from the settable AddressId and AddressLinkingRequired.
Imports CALNENIX.API.ActivityServicesInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.FundRaisingInfo

Namespace CustomerInfo
	Public Interface ICustomerHousehold
		Inherits CALNENIX.API.Core.IBusinessObject

#Region " Entity Properties "

		''' <summary>
		''' The household id is a String. The member, view and activity types in this namespace
		''' carry CustomerHouseholdId as a String too, so keys match without conversion.
		''' </summary>
		Property CustomerHouseholdId As String
		Property HouseholdName As String
		Property HouseholdClassCode As ICode
		Property HouseholdClassCodeString As String
		Property HouseholdStatusCode As ICode
		Property HouseholdStatusCodeString As String
		Property HouseholdStatusDate As Date
		Property MasterCustomerId As String
		Property SubCustomerId As Integer
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As Date
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As Date
		ReadOnly Property ConcurrencyId As Long

#End Region

#Region " Related Objects "

		''' <summary>
		''' Members and ActiveMembers share the ICustomerHouseholdMembers type, so code cannot tell
		''' from the type which set it holds. ActiveMembersCount gives a separate Integer count.
		''' </summary>
		ReadOnly Property Members As ICustomerHouseholdMembers

#End Region

#Region " Additional Properties "

		ReadOnly Property HouseholdConstituent() As ICustomer

		''' <summary>
		''' This property is used to specify that an address should be copied from the household to the household constituent
		''' </summary>
		''' <value>Boolean</value>
		''' <returns>Boolean</returns>
		''' <remarks></remarks>
		Property AddressLinkingRequired As Boolean

		''' <summary>
		''' These constants are read-only instance properties, not Shared values, so a household
		''' object is needed to read them.
		''' </summary>
		ReadOnly Property ConstantPrimaryFlag As Boolean
		ReadOnly Property ConstantCommTypePhone As String
		ReadOnly Property ConstantCommTypeEmail As String
		ReadOnly Property ConstantCommTypeFax As String

		''' <summary>
		''' Takes the customer's String master id and Integer sub id, the same types as
		''' ICustomerHouseholdMember.MasterCustomerId and SubCustomerId, and returns the member
		''' object.
		''' </summary>
		Function AddMember(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer) As ICustomerHouseholdMember
		''' <summary>
		''' Takes a Long CustomerHouseholdMemberId of a member, not a customer id. The first
		''' RemoveMember overload below takes the same kind of key.
		''' </summary>
		Sub MakeHeadOfHousehold(ByVal HouseholdMemberId As Long)

		Sub RemoveMember(ByVal HouseholdMemberId As Long)
		''' <summary>
		''' Overload that takes the member object instead of its id. An implementation must provide
		''' both forms.
		''' </summary>
		Sub RemoveMember(ByVal Member As ICustomerHouseholdMember)

        ReadOnly Property HeaderResourcesPath As String
        ReadOnly Property RelationshipCount As Integer

        ''' <summary>
        ''' HeadOfHousehold returns the member record, while HeadOfHouseholdCustomer further down
        ''' returns the ICustomer.
        ''' </summary>
        ReadOnly Property HeadOfHousehold As ICustomerHouseholdMember

		ReadOnly Property AddressLabelWithHTMLLineBrakes As String
		ReadOnly Property HomePhoneRecord As ICustomerCommunication
		ReadOnly Property EmailAddressRecord As ICustomerCommunication
		ReadOnly Property QualifiesForMemberBenefit As Boolean
		ReadOnly Property DonorGivingClass As String
		''' <summary>
		''' AddressId is a settable Long, and FindAddress below returns the same type. Address,
		''' AddressDetail and the validity flags are read-only.
		''' </summary>
		Property AddressId As Long
		ReadOnly Property Address As ICustomerAddress

		''' <summary>
		''' Takes a Boolean named AutoCreatedHouseholdConstituent. Because it is a Sub, its effects
		''' show only in object state.
		''' </summary>
		Sub CreateHouseholdCommunication(ByVal AutoCreatedHouseholdConstituent As Boolean)
		''' <summary>
		''' Parameterless overload. The documented overload below also takes the earlier address id
		''' and a flag for open orders.
		''' </summary>
		Sub UpdateHouseholdAddress()

		''' <summary>
		''' This method updates a household address to match the head of household's address
		''' </summary>
		''' <param name="OldAddressId">A long - the address ID before the update</param>
		''' <param name="PropagateAddressToOpenOrders">A boolean - if set to true, will update any open orders that were created using the old address to the new address details</param>
		''' <remarks></remarks>
		Sub UpdateHouseholdAddress(ByVal OldAddressId As Long, ByVal PropagateAddressToOpenOrders As Boolean)
		Sub CreateFamilyRelationship()

		ReadOnly Property ActiveMembersCount() As Integer

		''' <summary>
		''' Returns a Long of the same type as AddressId. Its Boolean argument is named
		''' FindByHouseholdId.
		''' </summary>
		Function FindAddress(ByVal FindByHouseholdId As Boolean) As Long
		ReadOnly Property HasAnActiveVolunteer() As Boolean
		ReadOnly Property HasAnActiveCommitteeMember() As Boolean
		ReadOnly Property IsAddressValid() As Boolean
		ReadOnly Property IsValidHomeAddress() As Boolean
		''' <summary>
		''' TransferringMember is a settable Boolean, unlike the read-only status flags around it.
		''' </summary>
		Property TransferringMember() As Boolean
		ReadOnly Property AddressDetail() As ICustomerAddressDetail

		' Information related to the owner 
		ReadOnly Property AddressOwnerCustomer() As ICustomer
		''' <summary>
		''' Gives the owner of the address as a household member, next to AddressOwnerCustomer,
		''' which gives it as an ICustomer.
		''' </summary>
		ReadOnly Property AddressOwnerMember() As ICustomerHouseholdMember

		' Related objects
		ReadOnly Property CommitteeParticipation() As CALNENIX.API.CommitteeInfo.ICommitteeMemberListHouseholdMemberViewList
		ReadOnly Property VolunteerServiceHistories As ICustomerVolunteerServiceHistoryHouseholdMemberViewList
		ReadOnly Property FundRaisingProposals() As CALNENIX.API.FundRaisingInfo.IFundRaisingProposalHouseholdMemberViewList
		ReadOnly Property FundRaisingPlannedGivings() As CALNENIX.API.FundRaisingInfo.IFundRaisingPlannedGivingHouseholdMemberViewList
		ReadOnly Property MovePlans() As CALNENIX.API.FundRaisingInfo.IFundRaisingProspectMovesPlanHouseholdMemberViewList
		ReadOnly Property AppealActivityDetailInfo() As CALNENIX.API.FundRaisingInfo.IFundRaisingAppealActivityHouseholdMemberViewList
		ReadOnly Property HeadOfHouseholdCustomer() As ICustomer
		ReadOnly Property FundingInterests() As IFundRaisingFundingInterestHouseholdMemberViewList
		ReadOnly Property FundingDisinterests() As IFundRaisingFundingDisinterestHouseholdMemberViewList
		ReadOnly Property Solicitors() As IFundRaisingSolicitorTeamHouseholdMemberViewList
		ReadOnly Property Goals As IFundRaisingGoalHouseholdMemberViewList
		ReadOnly Property HasAnActiveMember() As Boolean
		ReadOnly Property CapabilityScores() As CALNENIX.API.FundRaisingInfo.IFundRaisingCapabilityScoreHouseholdMemberViewList
		''' <summary>
		''' Six settable Decimal totals for order history. They are plain properties, so nothing in
		''' the contract ties them to a call to GetHouseHoldOrderHistory.
		''' </summary>
		Property TotalAmountForOrderHistoryRecords As Decimal
		Property TotalBalanceForOrderHistoryRecords As Decimal
		Property TotalBalancePlusTotalDeferredForOrderHistoryRecords As Decimal
		Property TotalDeferredPledgeAmountForOrderHistoryRecords As Decimal
		Property TotalNonPledgeAmountForOrderHistoryRecords As Decimal
		Property TotalPledgeAmountForOrderHistoryRecords As Decimal

		' Membership Information
		ReadOnly Property MembershipsCurrent As CALNENIX.API.OrderInfo.IOrderMembershipInfoHouseholdMemberViewList
		ReadOnly Property MembershipsWithRenewalRequests As CALNENIX.API.OrderInfo.IOrderMembershipInfoHouseholdMemberViewList
		ReadOnly Property MembershipsRecentlyExpired As CALNENIX.API.OrderInfo.IOrderMembershipInfoHouseholdMemberViewList

		' Membership Information
		ReadOnly Property AllMembershipsCurrent As CALNENIX.API.OrderInfo.IOrderMembershipInfoHouseholdMemberViewList
		''' <summary>
		''' The All... membership lists have the same type as the three lists above.
		''' </summary>
		ReadOnly Property AllMembershipsWithRenewalRequests As CALNENIX.API.OrderInfo.IOrderMembershipInfoHouseholdMemberViewList
		ReadOnly Property AllMembershipsRecentlyExpired As CALNENIX.API.OrderInfo.IOrderMembershipInfoHouseholdMemberViewList

		ReadOnly Property RelatedDocuments As ICustomerRelatedDocumentHouseholdViewList
		ReadOnly Property Comments As ICustomerCommentHouseholdMemberViewList
		ReadOnly Property Demographics As ICustomerDemographicHouseholdMemberViewList
		ReadOnly Property ConstituentRoles As ICustomerRolesHouseholdMemberViewList
		ReadOnly Property SystemActivities As ICustomerHouseholdSystemActivityViewList
		ReadOnly Property CustomerOptIns As ICustomerOptInHouseholdMemberViewList

        ReadOnly Property ActiveMembers() As ICustomerHouseholdMembers

        ReadOnly Property FundRaisingCreditsInfoForMembers As CALNENIX.API.FundRaisingInfo.IFundRaisingCreditHouseholdMemberViewList
		ReadOnly Property FundRaisingCustomerRecognitionsForMembers As CALNENIX.API.FundRaisingInfo.IFundRaisingRecognitionHouseholdMemberViewList

		ReadOnly Property MemberRelationships() As ICustomerHouseholdMemberRelationshipViewList

		' Information which is created at the HOUSEHOLD level, but uses Household Member Information
		ReadOnly Property FundRaisingCreditsInfo As CALNENIX.API.FundRaisingInfo.IFundRaisingHouseholdCredits
		ReadOnly Property FundRaisingHouseholdRecognitions As CALNENIX.API.FundRaisingInfo.IFundRaisingHouseholdRecognitions

		''' <summary>
		''' Declared as a Sub that takes a member, so callers get no return value from it.
		''' </summary>
		Sub GetDefaultHouseholdName(ByVal Member As ICustomerHouseholdMember)
		''' <summary>
		''' Returns a single String, not a collection of ids.
		''' </summary>
		Function GetAllMembersId() As String

        ' Dissolve Household
        Sub DissolveHousehold()

        ' Method for Getting Order History Information for the Household
		Function GetHouseHoldOrderHistory(ByVal DateFrom As Date, ByVal DateTo As Date) As CALNENIX.API.OrderInfo.IOrderHouseholdHistoryViewList

		''' <summary>
		''' Returns an untyped System.Data.DataSet, not a view list, and takes a Refresh flag and a
		''' String FillType.
		''' </summary>
		Function GetLatestInteractions(ByVal Refresh As Boolean, ByVal FillType As String) As System.Data.DataSet
		''' <summary>
		''' Overload that adds String filters for line status, subsystem and product type to the
		''' date range of the two-argument form.
		''' </summary>
		Function GetHouseHoldOrderHistory(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal LineStatus As String, ByVal Subsystem As String, ByVal ProductType As String) As CALNENIX.API.OrderInfo.IOrderHouseholdHistoryViewList

#End Region

	End Interface
End Namespace
