Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace OrderInfo
    ''' <summary>
    ''' A payment made to a commission customer. Commission detail rows refer to it through
    ''' CommissionPaymentId.
    ''' </summary>
    Public Interface IOrderDetailCommissionPayment
    Inherits IBusinessObject

#Region "Properties"

        Property CommissionPaymentId As Long
        Property CommissionCustomerMasterCustomerId As String
        ''' <summary>
        ''' Together with CommissionCustomerMasterCustomerId, this identifies the commission
        ''' customer, so set both.
        ''' </summary>
        Property CommissionCustomerSubCustomerId As Integer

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
        ''' Dates here are Date values. The optional CommissionPaymentDate reads as 1/1/0001 when
        ''' left empty, so test for that value rather than Nothing.
        ''' </summary>
        Property CommissionPaymentStatusDate As Date

        ''' <summary>
        ''' Indicates the Reason that a Commission Payment was created.
        ''' This is an optional field.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property PaymentStatusReasonCode As ICode

        ''' <summary>
        ''' Payment Status Reason Code as a string
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property PaymentStatusReasonCodeString As String 'Needed for Trans screen

        ''' <summary>
        ''' Indicates the Commission Payment Date 
        ''' This entry is optional.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionPaymentDate As Date

        ''' <summary>
        ''' Total Commission Payment amount represented as a currency.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property BaseCommissionPaymentAmount As Decimal

        ''' <summary>
        ''' This is an optional Check Number field designed to interface with future integration office AP.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionPaymentCheckNumber As String

        ''' <summary>
        ''' Indicates the method of Payment being made.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionPaymentMethodCode As ICode

        ''' <summary>
        ''' Commission Payment Method Code as a string
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CommissionPaymentMethodCodeString As String 'Needed for Trans screen

        Property Comments As String
        Property ORD640Operator As String

        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ConcurrencyId As Long
        ''' <summary>
        ''' Read-only. This is the customer named by the master and sub id pair above.
        ''' </summary>
        ReadOnly Property CommissionCustomer As ICustomer

#End Region

    End Interface

End Namespace
