Imports CALNENIX.API.Core
Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of sales commission settings. Fill takes the organization, organization unit and
    ''' subsystem as plain strings, so a subsystem held as an ICode has to be passed in its string
    ''' form, as SubsystemString gives it.
    ''' </summary>
    Public Interface IApplicationOrganizationUnitSalesCommissions
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' The Integer index is a position in this collection, and the item comes back already
        ''' typed as a sales commission setting.
        ''' </summary>
        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationOrganizationUnitSalesCommission

        ''' <summary>
        ''' CreateNew and AddNew are separate members with the same return type. Keep a caller on
        ''' whichever one it already uses rather than swapping them.
        ''' </summary>
        Function CreateNew() As IApplicationOrganizationUnitSalesCommission
        Function AddNew() As IApplicationOrganizationUnitSalesCommission
        ''' <summary>
        ''' The only thing reported back from adding an item is this Integer.
        ''' </summary>
        Function Add(
            ByVal Item As IApplicationOrganizationUnitSalesCommission
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationOrganizationUnitSalesCommission
        )


        ''' <summary>
        ''' Every argument is a String, so the Subsystem argument goes in as the code string and not
        ''' as the ICode the item exposes.
        ''' </summary>
        Sub Fill(
            ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String,
            ByVal Subsystem As String
        )

    End Interface


    ''' <summary>
    ''' Commission settings for one organization unit within one subsystem. Each code-valued setting
    ''' is exposed twice, as an ICode and as a string, so callers can set either form. The audit
    ''' fields and ConcurrencyId are read-only, and ConcurrencyId is a Long here, unlike the String
    ''' used by several other records in this namespace.
    ''' </summary>
    Public Interface IApplicationOrganizationUnitSalesCommission
        Inherits IBusinessObject

#Region " Public Interface "

#Region " Properties "

        ''' <summary>
        ''' Gets/Sets the Id of the organization.
        ''' </summary>
        Property OrganizationId() As String

        ''' <summary>
        ''' Gets/Sets the Id of the organization unit.
        ''' </summary>
        Property OrganizationUnitId() As String

        ''' <summary>
        ''' Gets the Id of the user who added this record.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was added.
        ''' </summary>
        ReadOnly Property AddedOn() As DateTime

        ''' <summary>
        ''' Get the Id of the user logged on when this current version of this 
        ''' record was saved.
        ''' </summary>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was saved.
        ''' </summary>
        ReadOnly Property ChangedOn() As DateTime

        ''' <summary>
        ''' Get the concurrency Id of this record.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As Long


        ''' <summary>
        ''' Gets/Sets the default commission percent of organizations unit.
        ''' </summary>
        Property DefaultCommissionPercent() As Decimal

        ''' <summary>
        ''' Gets/Sets the Commission Method Code.
        ''' </summary>
        Property CommissionMethodCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Commission Method Code string.
        ''' </summary>
        Property CommissionMethodCodeString() As String

        ''' <summary>
        ''' Gets/Sets the Subsystem code of system.
        ''' </summary>
        Property Subsystem() As ICode

        ''' <summary>
        ''' Gets/Sets the Subsystem code string of the system.
        ''' </summary>
        Property SubsystemString() As String

        ''' <summary>
        ''' Gets/Sets the Default Agency Commission Percent.
        ''' </summary>
        Property DefaultAgencyCommissionPercent() As Decimal

        ''' <summary>
        ''' Gets/Sets NetPriceSubtractsCouponAmountFlag.
        ''' </summary>
        Property NetPriceSubtractsCouponAmountFlag() As Boolean

        ''' <summary>
        ''' Gets/Sets DefaultCommissionPercentRuleCode of the code.
        ''' </summary>
        Property DefaultCommissionPercentRuleCode() As ICode

        ''' <summary>
        ''' Gets/Sets DefaultCommissionPercentRuleCode string of the code.
        ''' </summary>
        Property DefaultCommissionPercentRuleCodeString() As String

        ''' <summary>
        ''' Gets/Sets the OrderSalesRepAssignCode.
        ''' </summary>
        Property OrderSalesRepAssignCode() As ICode

        ''' <summary>
        ''' Gets/Sets the OrderSalesRepAssignCode string.
        ''' </summary>
        Property OrderSalesRepAssignCodeString() As String


        ''' <summary>
        ''' Gets/Sets CreateZeroPercentCommissionFlag.
        ''' </summary>
        Property CreateZeroPercentCommissionFlag() As Boolean


        ''' <summary>
        ''' Gets/Sets AddOrderCreatorAsOrderSalesRepFlag
        ''' </summary>
        Property AddOrderCreatorAsOrderSalesRepFlag() As Boolean

        ''' <summary>
        ''' Gets/Sets the SalesCommissionPaymentRuleCode.
        ''' </summary>
        Property SalesCommissionPaymentRuleCode() As ICode

        ''' <summary>
        ''' Gets/Sets the SalesCommissionPaymentRuleCode string.
        ''' </summary>
        Property SalesCommissionPaymentRuleCodeString() As String

        ''' <summary>
        ''' Gets/Sets the AgencyCommissionPaymentRuleCode of the code.
        ''' </summary>
        Property AgencyCommissionPaymentRuleCode() As ICode


        ''' <summary>
        ''' Gets/Sets the AgencyCommissionPaymentRuleCode string.
        ''' </summary>
        Property AgencyCommissionPaymentRuleCodeString() As String

        ''' <summary>
        ''' Get/Sets AutoAssignSalesRepFlag.
        ''' </summary>
        Property AutoAssignSalesRepFlag() As Boolean


#End Region

#End Region

    End Interface

    ''' <summary>
    ''' Collection of organization units. Fill takes an organization id and a unit id but, unlike
    ''' the commission collection, no subsystem.
    ''' </summary>
    Public Interface IApplicationOrganizationUnits
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationOrganizationUnit

        Function CreateNew() As IApplicationOrganizationUnit
        Function AddNew() As IApplicationOrganizationUnit
        Function Add(
            ByVal Item As IApplicationOrganizationUnit
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationOrganizationUnit
        )

        Sub Fill(
            ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String
        )

    End Interface

    ''' <summary>
    ''' Collection of organizations. Fill narrows by organization id alone.
    ''' </summary>
    Public Interface IApplicationOrganizations
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationOrganization


        Function CreateNew() As IApplicationOrganization
        Function AddNew() As IApplicationOrganization
        Function Add(
            ByVal Item As IApplicationOrganization
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationOrganization
        )

        Sub Fill(
            ByVal OrganizationId As String
        )

        ''' <summary>
        ''' Takes no arguments and returns nothing, so it cannot be aimed at a single organization
        ''' by argument.
        ''' </summary>
        Sub ResetOrganizationUnits()


    End Interface


End Namespace
