' Declares the contracts for sales force automation: sales reps with their subsystem assignments
' and goals, and sales territories with their hierarchies, mappings, assigned reps and goals. Each
' record inherits Core.IBusinessObject and has a collection counterpart with Item, CreateNew,
' AddNew, Add, Remove and Fill. Coded values come in pairs: an ICode property and a String
' property whose name adds a String suffix. The contract does not say how the two values in a pair
' stay in step. Records link by Int64 ids or by the OrganizationId, OrganizationUnitId and
' SalesTerritory triple, and read-only properties lead to related records, including ones in
' CustomerInfo and OrderInfo.
Namespace SalesForceAutomationInfo

    Public Interface ISalesForceAutomationSalesRep
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        ''' <summary>
        ''' This Int64 key is repeated as SalesForceAutomationSalesRepId on the rep goal and rep
        ''' subsystem records, which is how they point back to the rep.
        ''' </summary>
        Property SalesForceAutomationSalesRepId() As Int64
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        ''' <summary>
        ''' MasterCustomerId is a String and SubCustomerId an Int32;
        ''' ISalesForceAutomationSalesTerritorySalesRep declares the same pair with the same types.
        ''' </summary>
        Property MasterCustomerId() As String
        Property SubCustomerId() As Int32
        ''' <summary>
        ''' SalesRepClassCode and SalesRepClassCodeString are both writable, and the contract does
        ''' not say which one holds if a caller gives them conflicting values, so set one form
        ''' consistently.
        ''' </summary>
        Property SalesRepClassCode() As CALNENIX.API.Core.ICode
        Property SalesRepClassCodeString() As String
        Property SalesRepRoleCode() As CALNENIX.API.Core.ICode
        Property SalesRepRoleCodeString() As String
        Property SalesRepStatusCode() As CALNENIX.API.Core.ICode
        Property SalesRepStatusCodeString() As String
        ''' <summary>
        ''' SalesRepStatusDate can be set apart from SalesRepStatusCode; nothing in the contract
        ''' keeps the two in step.
        ''' </summary>
        Property SalesRepStatusDate() As Date
        ''' <summary>
        ''' UserId is a String, like IRoleBasedSecurityUser.UserId, but no navigation property
        ''' between the two is declared.
        ''' </summary>
        Property UserId() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ''' <summary>
        ''' ConcurrencyId is Int64 on every record in this namespace, unlike the Decimal used by the
        ''' role-based security records.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As Int64

        ReadOnly Property SalesRepSubsystems() As ISalesForceAutomationSalesRepSubsystems
        ReadOnly Property SalesRepGoals() As ISalesForceAutomationSalesRepGoals

        'Foreign reference.
        ReadOnly Property CustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ''' <summary>
        ''' SalesTerritories returns territory-to-rep assignment records rather than
        ''' ISalesForceAutomationSalesTerritory objects; an assignment declares the territory only
        ''' as its SalesTerritory String key, with no territory navigation property.
        ''' </summary>
        ReadOnly Property SalesTerritories() As ISalesForceAutomationSalesTerritorySalesReps

#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesRepGoal
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property SalesForceAutomationSalesRepGoalId() As Int64
        ''' <summary>
        ''' SalesForceAutomationSalesRepId links the goal to its rep, and the SalesRep property
        ''' below returns that rep as an object.
        ''' </summary>
        Property SalesForceAutomationSalesRepId() As Int64
        ''' <summary>
        ''' Subsystem is a String here, while ISalesForceAutomationSalesRepSubsystem exposes the
        ''' subsystem both as an ICode and as a String.
        ''' </summary>
        Property Subsystem() As String
        Property GoalPeriodCode() As CALNENIX.API.Core.ICode
        Property GoalPeriodCodeString() As String
        ''' <summary>
        ''' BeginDate and EndDate are separately settable Dates; the contract states no order
        ''' between them and no rule about overlap among a rep's goals.
        ''' </summary>
        Property BeginDate() As Date
        Property EndDate() As Date
        Property GoalAmount() As Decimal
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Int64

        'Foreign Reference Properties
        ReadOnly Property SalesRep() As ISalesForceAutomationSalesRep
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesRepGoals
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISalesForceAutomationSalesRepGoal

        Function CreateNew() As ISalesForceAutomationSalesRepGoal
        Function AddNew() As ISalesForceAutomationSalesRepGoal
        Function Add(ByVal Item As ISalesForceAutomationSalesRepGoal) As Integer
        Sub Remove(ByVal Item As ISalesForceAutomationSalesRepGoal)

        ''' <summary>
        ''' Fill takes a goal's own id, not the rep id.
        ''' </summary>
        Sub Fill(ByVal SalesForceAutomationSalesRepGoalId As Int64)
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesRepSubsystem
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property SalesForceAutomationSalesRepSubsystemId() As Int64
        Property SalesForceAutomationSalesRepId() As Int64
        ''' <summary>
        ''' ActiveFlag here is a Boolean that is set apart from BeginDate and EndDate; the contract
        ''' does not derive one from the other.
        ''' </summary>
        Property ActiveFlag() As Boolean
        Property BeginDate() As Date
        Property EndDate() As Date
        ''' <summary>
        ''' CommissionPercent and CommissionSplitPercent are Decimals with no declared range or
        ''' scale.
        ''' </summary>
        Property CommissionPercent() As Decimal
        Property CommissionSplitPercent() As Decimal
        Property CommissionSplitCalcCode() As CALNENIX.API.Core.ICode
        Property CommissionSplitCalcCodeString() As String
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Int64

        ' Foreign Object Reference
        ReadOnly Property SalesRep() As ISalesForceAutomationSalesRep

        'Convenience Properties
        Property Subsystem() As CALNENIX.API.Core.ICode
        ''' <summary>
        ''' SubsystemString and Subsystem hold the subsystem as a String and as an ICode;
        ''' EarnsCommissionFlag is also declared on the territory rep assignment record.
        ''' </summary>
        Property SubsystemString() As String
        Property EarnsCommissionFlag As Boolean
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesRepSubsystems
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISalesForceAutomationSalesRepSubsystem

        Function CreateNew() As ISalesForceAutomationSalesRepSubsystem
        Function AddNew() As ISalesForceAutomationSalesRepSubsystem
        Function Add(ByVal Item As ISalesForceAutomationSalesRepSubsystem) As Integer
        Sub Remove(ByVal Item As ISalesForceAutomationSalesRepSubsystem)

        ''' <summary>
        ''' Fill takes the subsystem record's own Int64 id.
        ''' </summary>
        Sub Fill(ByVal SalesForceAutomationSalesRepSubsystemId As Int64)
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesReps
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISalesForceAutomationSalesRep

        Function CreateNew() As ISalesForceAutomationSalesRep
        Function AddNew() As ISalesForceAutomationSalesRep
        Function Add(ByVal Item As ISalesForceAutomationSalesRep) As Integer
        Sub Remove(ByVal Item As ISalesForceAutomationSalesRep)

        ''' <summary>
        ''' Fill takes one rep id, the Int64 key declared first on ISalesForceAutomationSalesRep.
        ''' </summary>
        Sub Fill(ByVal SalesForceAutomationSalesRepId As Int64)
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritories
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISalesForceAutomationSalesTerritory

        Function CreateNew() As ISalesForceAutomationSalesTerritory
        Function AddNew() As ISalesForceAutomationSalesTerritory
        Function Add(ByVal Item As ISalesForceAutomationSalesTerritory) As Integer
        Sub Remove(ByVal Item As ISalesForceAutomationSalesTerritory)

        ''' <summary>
        ''' Unlike every other collection in this namespace, Fill here takes three String keys,
        ''' matching OrganizationId, OrganizationUnitId and SalesTerritory on the territory record.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String,
                 ByVal OrganizationUnitId As String, ByVal SalesTerritory As String)
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritory
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        ''' <summary>
        ''' SalesTerritory is a String key, not a numeric id; with OrganizationId and
        ''' OrganizationUnitId it forms the triple that each territory goal, hierarchy, mapping,
        ''' territory rep assignment and assignment goal repeats.
        ''' </summary>
        Property SalesTerritory() As String
        Property SalesTerritoryDescription() As String
        Property SalesTerritoryTypeCode() As CALNENIX.API.Core.ICode
        Property SalesTerritoryTypeCodeString() As String
        Property ProductSalesTypeCode() As CALNENIX.API.Core.ICode
        Property ProductSalesTypeCodeString() As String
        Property SalesRepSourceCode() As CALNENIX.API.Core.ICode
        Property SalesRepSourceCodeString() As String
        ''' <summary>
        ''' SalesTerritoryGroupLevelNumber is an Int32 paired with the group code;
        ''' ISalesForceAutomationSalesTerritoryHierarchy repeats the same pair for its related
        ''' territory.
        ''' </summary>
        Property SalesTerritoryGroupCode() As CALNENIX.API.Core.ICode
        Property SalesTerritoryGroupCodeString() As String
        Property SalesTerritoryGroupLevelNumber() As Int32
        Property CommissionPercentRuleCode() As CALNENIX.API.Core.ICode
        Property CommissionPercentRuleCodeString() As String
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Int64

        ''' <summary>
        ''' Hierarchies, Mappings and SalesReps are read-only, so callers change them through the
        ''' returned collections; ParentSalesTerritoryInfo returns a single territory object.
        ''' </summary>
        ReadOnly Property Hierarchies() As ISalesForceAutomationSalesTerritoryHierarchies
        ReadOnly Property Mappings() As ISalesForceAutomationSalesTerritoryMappings
        ReadOnly Property SalesReps() As ISalesForceAutomationSalesTerritorySalesReps
        ReadOnly Property ParentSalesTerritoryInfo() As ISalesForceAutomationSalesTerritory

        'Convenience Properties
        Property SalesTerritoryStatusCode() As CALNENIX.API.Core.ICode
        ''' <summary>
        ''' SalesTerritoryStatusDate is declared as DateTime rather than Date; in Visual Basic both
        ''' names refer to System.DateTime, so the value is the same type as the other dates.
        ''' </summary>
        Property SalesTerritoryStatusCodeString() As String
        Property SalesTerritoryStatusDate() As DateTime
        Property SalesTerritoryCategoryCode() As CALNENIX.API.Core.ICode
        Property SalesTerritoryCategoryCodeString() As String
        Property Subsystem() As CALNENIX.API.Core.ICode
        Property SubsystemString() As String
        ReadOnly Property Goals() As ISalesForceAutomationSalesTerritoryGoals
        ''' <summary>
        ''' ChildSalesTerritories returns a collection of territories, and
        ''' CurrentParentSalesTerritory is a writable String beside the read-only
        ''' ParentSalesTerritoryInfo object; the contract does not say whether setting the String
        ''' changes what ParentSalesTerritoryInfo returns.
        ''' </summary>
        ReadOnly Property ChildSalesTerritories() As ISalesForceAutomationSalesTerritories
        Property CurrentParentSalesTerritory() As String

        ''' <summary>
        ''' Each of these three returns a single IOrderMaster or IOrderDetail, not a collection; the
        ''' mapping record declares the same three properties.
        ''' </summary>
        ReadOnly Property OrderMasterBillSalesTerritory() As CALNENIX.API.OrderInfo.IOrderMaster
        ReadOnly Property OrderMasterShipSalesTerritory() As CALNENIX.API.OrderInfo.IOrderMaster
        ReadOnly Property OrderDetailShipSalesTerritory() As CALNENIX.API.OrderInfo.IOrderDetail
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritoryGoal
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        ''' <summary>
        ''' SalesTerritoryGoalId is the goal's own Int64 key and the value that
        ''' ISalesForceAutomationSalesTerritoryGoals.Fill takes; the territory itself is named by
        ''' the String triple below.
        ''' </summary>
        Property SalesTerritoryGoalId() As Int64
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property SalesTerritory() As String
        Property GoalPeriodCode() As CALNENIX.API.Core.ICode
        Property GoalPeriodCodeString() As String
        Property BeginDate() As Date
        Property EndDate() As Date
        ''' <summary>
        ''' GoalAmount is writable, but the three totals below are read-only, so callers can compare
        ''' a goal against them but never assign them.
        ''' </summary>
        Property GoalAmount() As Decimal

        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Int64

        ''' <summary>
        ''' The base order, base proforma order and base cancelled order totals are three separate
        ''' values; the contract does not say whether cancelled amounts are already left out of the
        ''' base order total.
        ''' </summary>
        ReadOnly Property TotalSalesTerritoryBaseOrderAmount() As Decimal
        ReadOnly Property TotalSalesTerritoryBaseProformaOrderAmount() As Decimal
        ReadOnly Property TotalSalesTerritoryBaseCancelledOrderAmount() As Decimal

        'Foreign Reference Properties
        ReadOnly Property SalesTerritoryInfo() As ISalesForceAutomationSalesTerritory

#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritoryGoals
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISalesForceAutomationSalesTerritoryGoal

        Function CreateNew() As ISalesForceAutomationSalesTerritoryGoal
        Function AddNew() As ISalesForceAutomationSalesTerritoryGoal
        Function Add(ByVal Item As ISalesForceAutomationSalesTerritoryGoal) As Integer
        Sub Remove(ByVal Item As ISalesForceAutomationSalesTerritoryGoal)

        Sub Fill(ByVal SalesTerritoryGoalId As Int64)
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritoryHierarchies
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISalesForceAutomationSalesTerritoryHierarchy

        Function CreateNew() As ISalesForceAutomationSalesTerritoryHierarchy
        Function AddNew() As ISalesForceAutomationSalesTerritoryHierarchy
        Function Add(ByVal Item As ISalesForceAutomationSalesTerritoryHierarchy) As Integer
        Sub Remove(ByVal Item As ISalesForceAutomationSalesTerritoryHierarchy)

        Sub Fill(ByVal SalesTerritoryHierarchyId As Int64)
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritoryHierarchy
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        ''' <summary>
        ''' One OrganizationId and OrganizationUnitId pair is declared, so SalesTerritory and
        ''' RelatedSalesTerritory share that organization unit; SalesTerritoryInfo and
        ''' RelatedSalesTerritoryInfo return the two territories as objects.
        ''' </summary>
        Property SalesTerritoryHierarchyId() As Int64
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property SalesTerritory() As String
        Property RelatedSalesTerritory() As String
        Property RelatedSalesTerritoryGroupCode() As CALNENIX.API.Core.ICode
        Property RelatedSalesTerritoryGroupCodeString() As String
        Property RelatedSalesTerritoryGroupLevelNumber() As Int32
        ''' <summary>
        ''' BeginDate and EndDate date the relationship itself; no order between them is declared.
        ''' </summary>
        Property BeginDate() As Date
        Property EndDate() As Date
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Int64

        ReadOnly Property RelatedSalesTerritoryInfo() As ISalesForceAutomationSalesTerritory
        ReadOnly Property SalesTerritoryInfo() As ISalesForceAutomationSalesTerritory
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritoryMapping
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property SalesTerritoryMappingId() As Int64
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property SalesTerritory() As String
        Property MappingStatusCode() As CALNENIX.API.Core.ICode
        Property MappingStatusCodeString() As String
        Property MappingStatusDate() As Date
        ''' <summary>
        ''' The three MapTo flags are separate Booleans, so a mapping can select address, customer
        ''' class and demographic criteria in any combination; the fields for each criterion below
        ''' are declared whether or not their flag is set.
        ''' </summary>
        Property MapToAddressFlag() As Boolean
        Property MapToCustomerClassFlag() As Boolean
        Property MapToCustomerDemographicFlag() As Boolean
        ''' <summary>
        ''' AddressLevelMappingCode sits beside address fields that run from continent down to
        ''' postal code; the contract does not tie particular fields to particular code values.
        ''' </summary>
        Property AddressLevelMappingCode() As CALNENIX.API.Core.ICode
        Property AddressLevelMappingCodeString() As String
        Property ContinentCode() As String
        Property CountryCode() As String
        Property CensusRegionCode() As CALNENIX.API.Core.ICode
        Property CensusRegionCodeString() As String
        Property CensusDivisionCode() As CALNENIX.API.Core.ICode
        Property CensusDivisionCodeString() As String
        Property StateCode() As String
        Property MainCity() As String
        Property City() As String
        Property County() As String
        Property CongressionalDistrict() As String
        Property SchoolDistrict() As String
        Property CommissionDistrict() As String
        Property WardDistrict() As String
        Property AssemblyDistrict() As String
        ''' <summary>
        ''' BeginPostalCode and EndPostalCode are Strings; compared as text, "9" sorts after
        ''' "10000", so a range held this way does not order the way numbers do.
        ''' </summary>
        Property BeginPostalCode() As String
        Property EndPostalCode() As String
        Property CustomerClassCode() As CALNENIX.API.Core.ICode
        Property CustomerClassCodeString() As String
        Property CustomerDemographicCode() As CALNENIX.API.Core.ICode
        Property CustomerDemographicCodeString() As String
        ''' <summary>
        ''' CustomerDemographicSubcode is a separate ICode from CustomerDemographicCode, and the
        ''' contract does not require the subcode to belong to the chosen code.
        ''' </summary>
        Property CustomerDemographicSubcode() As CALNENIX.API.Core.ICode
        Property CustomerDemographicSubcodeString() As String
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Int64

        ReadOnly Property SalesTerritoryInfo() As ISalesForceAutomationSalesTerritory
        ''' <summary>
        ''' CustomerSalesAssignments comes from CustomerInfo and returns a collection, while the
        ''' order properties below each return a single record.
        ''' </summary>
        ReadOnly Property CustomerSalesAssignments() As CALNENIX.API.CustomerInfo.ICustomerSalesAssignments

        ReadOnly Property OrderMasterBillSalesTerritory() As CALNENIX.API.OrderInfo.IOrderMaster
        ReadOnly Property OrderMasterShipSalesTerritory() As CALNENIX.API.OrderInfo.IOrderMaster
        ReadOnly Property OrderDetailShipSalesTerritory() As CALNENIX.API.OrderInfo.IOrderDetail
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritoryMappings
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISalesForceAutomationSalesTerritoryMapping

        Function CreateNew() As ISalesForceAutomationSalesTerritoryMapping
        Function AddNew() As ISalesForceAutomationSalesTerritoryMapping
        Function Add(ByVal Item As ISalesForceAutomationSalesTerritoryMapping) As Integer
        Sub Remove(ByVal Item As ISalesForceAutomationSalesTerritoryMapping)

        Sub Fill(ByVal SalesTerritoryMappingId As Int64)
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritorySalesRep
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        ''' <summary>
        ''' SalesTerritorySalesRepId is this assignment's own key; SalesRepId is an Int64 like the
        ''' rep record's id, and SalesRepInfo below returns a rep object.
        ''' </summary>
        Property SalesTerritorySalesRepId() As Int64
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property SalesTerritory() As String
        Property SalesRepId() As Int64
        ''' <summary>
        ''' Subsystem is a String here, while a separate SalesForceAutomationSalesRepSubsystemId and
        ''' a read-only SalesRepSubsystem are declared below, so the assignment refers to a
        ''' subsystem both by text and by id.
        ''' </summary>
        Property Subsystem() As String
        Property SalesRepRoleCode() As CALNENIX.API.Core.ICode
        Property SalesRepRoleCodeString() As String
        Property BeginDate() As Date
        Property EndDate() As Date
        ''' <summary>
        ''' These commission fields repeat those on ISalesForceAutomationSalesRepSubsystem; the
        ''' contract does not say whether they take their values from the linked subsystem.
        ''' </summary>
        Property EarnsCommissionFlag() As Boolean
        Property CommissionPercent() As Decimal
        Property CommissionSplitPercent() As Decimal
        Property CommissionSplitCalcCode() As CALNENIX.API.Core.ICode
        Property CommissionSplitCalcCodeString() As String
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Int64

        'convenience Properties
        Property ActiveFlag() As Boolean
        ''' <summary>
        ''' SalesForceAutomationSalesRepSubsystemId is writable while SalesRepSubsystem is
        ''' read-only, so the id is the one settable property for changing which subsystem the
        ''' assignment points to.
        ''' </summary>
        Property SalesForceAutomationSalesRepSubsystemId() As Int64
        ReadOnly Property SalesRepSubsystem() As ISalesForceAutomationSalesRepSubsystem
        ''' <summary>
        ''' MasterCustomerId and SubCustomerId mirror the pair on ISalesForceAutomationSalesRep and
        ''' sit beside SalesRepCustomerInfo, which returns a customer object.
        ''' </summary>
        Property MasterCustomerId() As String
        Property SubCustomerId() As Int32
        ReadOnly Property SalesRepInfo() As ISalesForceAutomationSalesRep

        'Foreign Reference Properties
        ReadOnly Property SalesRepCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ''' <summary>
        ''' Goals returns goals at the assignment level, separate from the rep-level SalesRepGoals
        ''' and the territory-level Goals.
        ''' </summary>
        ReadOnly Property Goals() As ISalesForceAutomationSalesTerritorySalesRepGoals


#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritorySalesRepGoal
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        ''' <summary>
        ''' Each assignment goal carries its parent SalesTerritorySalesRepId and also the territory
        ''' triple and SalesRepId, so the same link is stored twice; nothing in the contract keeps
        ''' the two copies consistent.
        ''' </summary>
        Property SalesTerritorySalesRepGoalId() As Int64
        Property SalesTerritorySalesRepId() As Int64
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property SalesTerritory() As String
        Property SalesRepId() As Int64
        Property GoalPeriodCode() As CALNENIX.API.Core.ICode
        Property GoalPeriodCodeString() As String
        Property BeginDate() As Date
        Property EndDate() As Date
        Property GoalAmount() As Decimal
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Int64

        'Foreign Reference Properties
        ReadOnly Property SFASalesTerritorySalesRepInfo() As ISalesForceAutomationSalesTerritorySalesRep
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritorySalesRepGoals
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISalesForceAutomationSalesTerritorySalesRepGoal

        Function CreateNew() As ISalesForceAutomationSalesTerritorySalesRepGoal
        Function AddNew() As ISalesForceAutomationSalesTerritorySalesRepGoal
        Function Add(ByVal Item As ISalesForceAutomationSalesTerritorySalesRepGoal) As Integer
        Sub Remove(ByVal Item As ISalesForceAutomationSalesTerritorySalesRepGoal)

        ''' <summary>
        ''' Fill takes the goal's own id, not SalesTerritorySalesRepId.
        ''' </summary>
        Sub Fill(ByVal SalesTerritorySalesRepGoalId As Int64)
#End Region

    End Interface

    Public Interface ISalesForceAutomationSalesTerritorySalesReps
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISalesForceAutomationSalesTerritorySalesRep

        Function CreateNew() As ISalesForceAutomationSalesTerritorySalesRep
        Function AddNew() As ISalesForceAutomationSalesTerritorySalesRep
        Function Add(ByVal Item As ISalesForceAutomationSalesTerritorySalesRep) As Integer
        Sub Remove(ByVal Item As ISalesForceAutomationSalesTerritorySalesRep)

        ''' <summary>
        ''' Fill takes one assignment id; a rep's or a territory's assignments are reached instead
        ''' through the rep's SalesTerritories or the territory's SalesReps property.
        ''' </summary>
        Sub Fill(ByVal SalesTerritorySalesRepId As Int64)
#End Region

    End Interface

End Namespace
