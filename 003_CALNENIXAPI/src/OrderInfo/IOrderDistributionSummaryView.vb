' Describes a read-only row of an order's distribution summary: order number, company number,
' account, description and a Decimal amount.
Imports CALNENIX.API.Core
Namespace OrderInfo

Public Interface IOrderDistributionSummaryView
    Inherits IBusinessObject

    ReadOnly Property OrderNumber As String
    ReadOnly Property CompanyNumber As String
    ReadOnly Property Account As String
    ReadOnly Property Description As String
    ReadOnly Property Amount As Decimal

End Interface
End Namespace
