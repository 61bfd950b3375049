Imports CALNENIX.API.Core
Imports CALNENIX.API.ContractInfo

Namespace OrderInfo
    ''' <summary>
    ''' One commission activity row under a commission. It is linked to its parent through
    ''' OrderDetailCommissionId.
    ''' </summary>
    Public Interface IOrderDetailCommissionDetail
    Inherits IBusinessObject

#Region "Properties"

        Property OrderDetailCommissionDetailId As Long
        Property OrderDetailCommissionId As Long

        ''' <summary>
        ''' Name for the type of Activity performed to generate the Commission detail row
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionActivityCode As ICode

        ''' <summary>
        ''' Commission Activity Code as a string
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionActivityCodeString As String 'Needed for Trans screen

        ''' <summary>
        ''' Activity and status dates are Date values. An unset date reads as 1/1/0001, never
        ''' Nothing.
        ''' </summary>
        Property CommissionActivityDate As Date

        ''' <summary>
        ''' Indicates the reason an Adjustment was made to the Commission Rate, Commmissionable Amount or Commission Amount.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property AdjustmentReasonCode As ICode

        ''' <summary>
        ''' Adjustment Reason Code as a string
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property AdjustmentReasonCodeString As String 'Needed for Trans screen

        Property CommissionActivityStatusCode As ICode

        ''' <summary>
        ''' Commission Activity Status Code as a string
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionActivityStatusCodeString As String 'Needed for Trans screen

        Property CommissionActivityStatusDate As Date

        ''' <summary>
        ''' The effective Commission Percent for the Commission Detail item
        ''' This is a percentage that has two decimal places.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionPercent As Decimal

        ''' <summary>
        ''' The Commissionable Amounts for the Commission Detail item
        ''' This is a currency amount that has two decimal places.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property BaseCommissionableAmount As Decimal

        ''' <summary>
        ''' Indicates how the default Commissionable Amount was generated.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionPriceSourceCode As ICode

        ''' <summary>
        ''' Commission Price Source Code as a string
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionPriceSourceCodeString As String 'Needed for Trans screen

        ''' <summary>
        ''' Total Commission amount for the Commission Detail item represented as a currency.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property BaseCommissionAmount As Decimal

        ''' <summary>
        ''' This flag indicates the rounded base commission amount was manually adjusted.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property ManualUpdateFlag As Boolean
        ''' <summary>
        ''' Links this row to a commission payment by id. An unset value reads as 0.
        ''' </summary>
        Property CommissionPaymentId As Long

        ''' <summary>
        ''' Commission Status Code in 61 or 62 Commission Detail Payment Status indicator:
        ''' 1. Paid
        ''' 2. Adjusted Paid
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionPaymentStatusCode As ICode

        ''' <summary>
        ''' Commission Payment Status Code as a string
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionPaymentStatusCodeString As String 'Needed for Trans screen

        ''' <summary>
        ''' This flag indicates if the Overriding Customer is different from the Commission Customer.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property OverrideFlag As Boolean

        Property Comments As String

        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        ''' <summary>
        ''' ConcurrencyId is Long here, unlike the String used on the EFT rejected payment records.
        ''' </summary>
        Overloads ReadOnly Property ConcurrencyId As Long


#End Region

    End Interface

End Namespace
