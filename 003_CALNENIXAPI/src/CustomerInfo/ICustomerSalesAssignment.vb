' Describes one sales assignment of a customer within an organization and organization unit. It
' holds a type code, a subsystem, sales rep and territory-mapping ids, an active flag, dates,
' comments and read-only audit values. It also carries address, class and demographic mapping
' flags and a read-only SalesTerritoryMappingInfo object from SalesForceAutomationInfo.
Imports CALNENIX.API.Core
Imports CALNENIX.Interfaces


Namespace CustomerInfo
    Public Interface ICustomerSalesAssignment
        Inherits IBusinessObject

        Property CustomerSalesAssignmentId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property SalesAssignmentTypeCode() As ICode
        Property SalesAssignmentTypeCodeString() As String
        Property Subsystem() As String
        Property SalesForceAutomationSalesRepSubsystemID() As Long
        Property ActiveFlag() As Boolean
        Property BeginDate() As Date
        Property EndDate() As Date
        Property Comments() As String
        Property SalesForceAutomationSalesTerritoryMappingId() As Long
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        Property SalesTerritory() As String ' We have introduced this field to keep temp data for Sales Territory Column in row correction modal.
        Property SalesForceAutomationSalesTerritorySalesRepID() As Long

        Property MapToAddressFlag() As Boolean
        Property MapToCustomerClassFlag() As Boolean
        Property MapToCustomerDemographicFlag() As Boolean
        ''' <summary>
        ''' SalesTerritoryMappingInfo can only be read. The settable value for the mapping on this
        ''' interface is the Long SalesForceAutomationSalesTerritoryMappingId.
        ''' </summary>
        ReadOnly Property SalesTerritoryMappingInfo() As SalesForceAutomationInfo.ISalesForceAutomationSalesTerritoryMapping

        Property IsAddedFromValidationIssue() As Boolean
        Property IsAutoCreateSalesAssignUpdate As Boolean
    End Interface
End Namespace
