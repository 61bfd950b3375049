Imports CALNENIX.API.Core

Namespace OrderInfo
''' <summary>
''' General interface for the Order Balance Ebiz View Business Object
''' </summary>
Public Interface IOrderBalanceEbizView
    Inherits IBusinessObject

    ''' <summary>
    ''' Bill Parent's Customer level unique identifier
    ''' </summary>
    ReadOnly Property BillMasterCustomerId() As String

    ''' <summary>
    ''' Bill Sub Customer level unique identifier
    ''' </summary>
    ReadOnly Property BillSubCustomerId() As Integer
    ''' <summary>
    ''' Currency Code
    ''' </summary>
    ReadOnly Property CurrencyCode As ICode
    ''' <summary>
    ''' Total open Credit balance 
    ''' </summary>
    ReadOnly Property BaseBalanceAmount As Decimal
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - Organization identifier
    ''' </summary>
    ReadOnly Property OrganizationId As String
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - Organization unit identifier
    ''' </summary>
    ReadOnly Property OrganizationUnitId As String

    ''' <summary>
    ''' String form of CurrencyCode above. The Fill key has no currency, so read each
    ''' BaseBalanceAmount together with its own currency rather than adding balances across items.
    ''' </summary>
    ReadOnly Property CurrencyCodeString As String

End Interface
End Namespace
