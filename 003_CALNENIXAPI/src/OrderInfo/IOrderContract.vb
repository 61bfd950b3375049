Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace OrderInfo


    ''' <summary>
    ''' A contract that generally specifies when a customer produces advertising in publications, on telecasts, or on the Web, criteria and rates for performance.
    ''' </summary>
    Public Interface IOrderContract
        Inherits IBusinessObject

        ''' <summary>
        ''' Unique identifier of an organization.
        ''' </summary>
        Property OrganizationId As String

        ''' <summary>
        ''' Unique identifier of the order contract.
        ''' </summary>
        Property OrderContractId As String
        ''' <summary>
        ''' Reference to the concurrency control column.
        ''' </summary>
        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' Categorizes the type of order contract and provides the ID of an ORDGB table valid value.
        ''' </summary>
        Property OrderContractTypeCode As ICode
        ''' <summary>
        ''' Description of the ORDER_CONTRACT_TYPE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property OrderContractTypeCodeString As String

        ''' <summary>
        ''' Unique identifier of the company that produced the contract.
        ''' </summary>
        Property VendorCompanyId As String
        ''' <summary>
        ''' Unique identifier of the customers contact with whom the sale was initiated.
        ''' </summary>
        Property SalesContactId As Integer

        ''' <summary>
        ''' Date the contract is effective.
        ''' </summary>
        Property EffectiveDate As Date
        ''' <summary>
        ''' Date the contract will expire.
        ''' </summary>
        Property ExpirationDate As Date

        ''' <summary>
        ''' Name associated with the company.
        ''' </summary>
        Property VendorCompanyName As String
        ''' <summary>
        ''' Identifies the section of the organization (division, office, department, etc.) where the contract originated.
        ''' </summary>
        Property OriginSection As String
        ''' <summary>
        ''' Unique identifier stipulated in the contract.
        ''' </summary>
        Property ContractingContactName As String
        ''' <summary>
        ''' Address of the vendor company.
        ''' </summary>
        Property VendorCompanyAddress As String

        ''' <summary>
        ''' The level of performance guaranteed by the contract.
        ''' </summary>
        Property GuaranteeCode As ICode
        ''' <summary>
        ''' Description of the GUARANTEE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property GuaranteeCodeString As String

        ''' <summary>
        ''' The two-digit year when the issue date is placed.
        ''' </summary>
        Property IssueYear As String
        ''' <summary>
        ''' Indicator that the entity is no longer active in the system.
        ''' </summary>
        Property InactiveFlag As Boolean

        ''' <summary>
        ''' Instructions that apply to the issue date.
        ''' </summary>
        Property OpenIssueDateInstructions As String
        ''' <summary>
        ''' Instructions that apply to the expired date.
        ''' </summary>
        Property OpenExpiredDateInstructions As String
        ''' <summary>
        ''' Instructions that apply to the billing date.
        ''' </summary>
        Property OpenBillingDateInstructions As String
        ''' <summary>
        ''' The percentage agreed upon in the contract to be paid by the customer.
        ''' </summary>
        Property ContractPercentage As Decimal
        ''' <summary>
        ''' Indicates if the contract will always be printed with the advertisement.
        ''' </summary>
        Property AlwaysPrintFlag As Boolean

        ''' <summary>
        ''' Status of the order contract.
        ''' </summary>
        Property StatusCode As ICode
        ''' <summary>
        ''' Description of the STATUS_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property StatusCodeString As String
        ''' <summary>
        ''' Indicates when the status last changed.
        ''' </summary>
        Property StatusDate As Date
        ''' <summary>
        ''' Name of the person whose user security information indicates that they changed the order contract status.
        ''' </summary>
        ReadOnly Property StatusBy As String

        ''' <summary>
        ''' Date when the contract was added.
        ''' </summary>
        ReadOnly Property AddedOn As Date
        ''' <summary>
        ''' Name of the person whose user security information indicates that they added the contract.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ''' <summary>
        ''' Date when the contract was last changed.
        ''' </summary>
        ReadOnly Property ChangedOn As Date
        ''' <summary>
        ''' Name of the person whose user security information indicates that they last changed the contract.
        ''' </summary>
        ReadOnly Property ChangedBy As String

        ''' <summary>
        ''' Characters are inserted to denote a specific publication production date.
        ''' </summary>
        Property IssueDatePattern As String
        ''' <summary>
        ''' The ID of an OPMGB table valid value.
        ''' </summary>
        Property GroupTypeCode As ICode
        ''' <summary>
        ''' Description of the GROUP_TYPE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property GroupTypeCodeString As String

        ''' <summary>
        ''' Sales collection of order contracts query object
        ''' </summary>
        ReadOnly Property OrderContractSalesCollection As Order.IOrderContractSalesCollection
    End Interface

End Namespace
