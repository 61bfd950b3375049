Namespace FundRaisingInfo
''' <summary>
''' Every member is read-only. An order line is named by OrderNumber and OrderLineNumber, and the
''' bill-to customer by a master and sub customer ID pair. Base and actual totals are separate
''' Decimal amounts.
''' </summary>
Public Interface IFundRaisingMatchingGiftOrderView
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    '''Gets the organization id 
    ''' </summary>
    ReadOnly Property OrganizationId As String

    ''' <summary>
    '''Gets the organization unit id 
    ''' </summary>
    ReadOnly Property OrganizationUnitId As String

    ''' <summary>
    '''Gets the bill master customer id 
    ''' </summary>
    ReadOnly Property BillMasterCustomerId As String

    ''' <summary>
    '''Gets the bill sub customer id 
    ''' </summary>
    ReadOnly Property BillSubCustomerId As Integer

    ''' <summary>
    '''Gets the order number 
    ''' </summary>
    ReadOnly Property OrderNumber As String

    ''' <summary>
    '''Gets the order line number 
    ''' </summary>
    ReadOnly Property OrderLineNumber As Decimal

    ''' <summary>
    ''' Gets or sets the line status code.
    ''' </summary>
    ReadOnly Property LineStatusCode As Core.ICode


    ''' <summary>
    ''' Gets or sets the line status in string format.
    ''' </summary>
    ReadOnly Property LineStatusCodeString As String


    ''' <summary>
    '''Gets the order date 
    ''' </summary>
    ReadOnly Property OrderDate As Date

    ''' <summary>
    '''Gets the base total amount 
    ''' </summary>
    ReadOnly Property BaseTotalAmount As Decimal

    ''' <summary>
    '''Gets the actual total amount 
    ''' </summary>
    ReadOnly Property ActualTotalAmount As Decimal
    ''' <summary>
    ''' Gets or sets the product type code.
    ''' </summary>
    ReadOnly Property ProductTypeCode As Core.ICode


    ''' <summary>
    ''' Gets or sets the product type in string format.
    ''' </summary>
    ReadOnly Property ProductTypeCodeString As String

#End Region

End Interface
End Namespace
