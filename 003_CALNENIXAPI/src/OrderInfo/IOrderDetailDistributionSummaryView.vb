' Read-only summary of accounting distribution amounts for an order line, with a typed collection.
' Each view member mirrors a same-named IOrderDistribution member. The list's Fill narrows by
' order number, line number, company number and account together, so one call targets a single
' account of one company on one line.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailDistributionSummaryView
        Inherits IBusinessObject

#Region "Properties"

        ReadOnly Property OrderNumber As String  'IOrderDistribution.OrderNumber
        ReadOnly Property OrderLineNumber As Decimal  'IOrderDistribution.OrderLineNumber
        ReadOnly Property CompanyNumber As String   'IOrderDistribution.CompanyNumber 
        ReadOnly Property Account As String    'IOrderDistribution.Account 
        ReadOnly Property Description As String  'IOrderDistribution.Description 
        ''' <summary>
        ''' A Decimal with no currency member on this view, so the currency has to come from
        ''' elsewhere.
        ''' </summary>
        ReadOnly Property Amount As Decimal    'IOrderDistribution.Amount


#End Region

    End Interface

    Public Interface IOrderDetailDistributionSummaryViewList
        Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailDistributionSummaryView

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailDistributionSummaryView
        Overloads Function AddNew() As IOrderDetailDistributionSummaryView

        Overloads Function Add(ByVal Item As IOrderDetailDistributionSummaryView) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailDistributionSummaryView)

        Overloads Sub Fill(ByVal OrderNumber As String,
                           ByVal OrderLineNumber As Decimal, 
                           ByVal CompanyNumber As String, 
                           ByVal Account As String)

#End Region
    End Interface
End Namespace
