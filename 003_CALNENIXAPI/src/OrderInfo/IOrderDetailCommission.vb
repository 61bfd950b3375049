Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ContractInfo
Imports CALNENIX.API.SalesForceAutomationInfo

Namespace OrderInfo
    ''' <summary>
    ''' One commission assignment for an order line. Its activity rows are exposed through
    ''' CommissionDetails.
    ''' </summary>
    Public Interface IOrderDetailCommission
    Inherits IBusinessObject

#Region "Properties"

        Property OrderDetailCommissionId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property OrderNumber As String
        Property OrderLineNumber As Decimal
        ''' <summary>
        ''' Ids are Long value types. An unset id reads as 0, not Nothing.
        ''' </summary>
        Property ProductContractId As Long

        ''' <summary>
        ''' Indicates whether a Commission Type code.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionTypeCode As ICode

        ''' <summary>
        ''' Commission Type Code as a string
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionTypeCodeString As String 'Needed for Trans screen
        Property SalesForceAutomationSalesRepSubsystemId As Long
        Property SalesForceAutomationSalesTerritorySalesRepId As Long
        ''' <summary>
        ''' The commission customer is identified by this pair: a String master id and an Integer
        ''' sub id. Both are needed.
        ''' </summary>
        Property CommissionCustomerMasterCustomerId As String
        Property CommissionCustomerSubCustomerId As Integer

        ''' <summary>
        ''' This field allows you to quickly determine the Sales Territory to which the Commission Customer is currently assigned.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property SalesRepSalesTerritory As String

        ''' <summary>
        ''' This field allows you to quickly determine the Sales Team to which the Commission Customer is currently assigned.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property SalesRepSalesTeam As String
        ''' <summary>
        ''' These three flags are independent Booleans. Nothing in this contract stops more than one
        ''' from being True.
        ''' </summary>
        Property AssignedToShipCustomerFlag As Boolean
        Property AssignedToBillCustomerFlag As Boolean
        Property AssignedToProductFlag As Boolean
        ''' <summary>
        ''' A Decimal percentage, paired with CommissionSplitCalcCode below.
        ''' </summary>
        Property CommissionSplitPercent As Decimal

        Property CommissionSplitCalcCode As CALNENIX.API.Core.ICode

        Property CommissionSplitCalcCodeString As String 'Needed for Trans screen

        ''' <summary>
        ''' Parsing for this is inconsistent.
        ''' Example: A comment only affecting top parent record does not have to be specified on each child record.
        ''' If a comment affects a specific child record, then it must be entered separately to that record.
        ''' It will not carryover from the top down.
        ''' </summary>
        ''' 
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property Comments As String

        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ConcurrencyId As Long
        Property SalesForceAutomationSalesRepId As Long
        ReadOnly Property CommissionCustomerInfo As ICustomer
        ''' <summary>
        ''' A read-only collection of this commission's detail rows.
        ''' </summary>
        ReadOnly Property CommissionDetails As IOrderDetailCommissionDetails

        ReadOnly Property OrderDetailInfo As IOrderDetail
        ''' <summary>
        ''' Related records are read-only here and cannot be replaced through this interface.
        ''' </summary>
        ReadOnly Property OrderAdvertisingDetailInfo As IOrderAdvertisingDetail
        ReadOnly Property SalesRepCustomerInfo As ISalesForceAutomationSalesRep
        ReadOnly Property SalesTerritorySalesRepCustomerInfo As ISalesForceAutomationSalesTerritorySalesRep

#End Region

    End Interface

End Namespace
