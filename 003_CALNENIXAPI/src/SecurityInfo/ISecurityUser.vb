' Declares user accounts and their collection, which Fill loads by UserId alone. A user belongs to
' an organization and unit and holds its settings as flags, strings and ICode values. It also
' exposes read-only child collections for group memberships, menu favourites, customer segment
' controls, product quick picks and reporting schedule setups. The last three collection types
' come from the customer, product and reporting namespaces imported above.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ReportingInfo
Imports CALNENIX.API.ProductInfo

Namespace SecurityInfo

    Public Interface ISecurityUsers
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityUser
        Function CreateNew() As ISecurityUser
        Function AddNew() As ISecurityUser
        Function Add(Item As ISecurityUser) As Integer
        Sub Remove(Item As ISecurityUser)
        Sub Fill(UserId As String)

    End Interface

    Public Interface ISecurityUser
        Inherits IBusinessObject

        Property UserId() As String
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property Language() As String
        Property UserPassword() As String
        Property UserDescription() As String
        Property ActiveFlag() As Boolean
        Property SecurityLevel() As String
        Property SecurityOverrideFlag() As Boolean
        Property ShowPortalFlag() As Boolean
        Property EmailAddress() As String
        ''' <summary>
        ''' Each of the three call center options appears twice, as an ICode and in its String form,
        ''' which gives six read-write properties.
        ''' </summary>
        Property CallCenterUserOptionCode1() As ICode
        Property CallCenterUserOptionCode1String() As String
        Property CallCenterUserOptionCode2() As ICode
        Property CallCenterUserOptionCode2String() As String
        Property CallCenterUserOptionCode3() As ICode
        Property CallCenterUserOptionCode3String() As String
        Property SuperUserFlag() As Boolean
        Property ShowWizardIntroFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' GroupMembers uses the same collection type as ISecurityUserGroup.GroupMembers, so
        ''' memberships can be reached from either the user or the group.
        ''' </summary>
        ReadOnly Property GroupMembers() As ISecurityGroupMembers
        ReadOnly Property MenuFavorites() As ISecurityMenuFavorites
        Property SegmentControlFlag() As Boolean
        Property BroadcastUserId() As String
        Property BroadcastPassword() As String
        ReadOnly Property CustomerSegmentControls() As ICustomerSegmentControls
        ReadOnly Property ProductQuickPicks() As IProductQuickPicks
        ReadOnly Property ReportingScheduleSetupList() As IReportingScheduleSetupList

    End Interface


End Namespace
