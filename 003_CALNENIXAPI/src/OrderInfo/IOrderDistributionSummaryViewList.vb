' Declares the typed collection of IOrderDistributionSummaryView rows. Its Fill takes three string
' keys, order number, company number and account, which are the same keys each row exposes.
Imports CALNENIX.API.Core
Namespace OrderInfo

Public Interface IOrderDistributionSummaryViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDistributionSummaryView

    Function CreateNew() As IOrderDistributionSummaryView
    Function AddNew() As IOrderDistributionSummaryView
    Function Add(ByVal Item As IOrderDistributionSummaryView) As Integer
    Sub Remove(ByVal Item As IOrderDistributionSummaryView)

    Sub Fill(ByVal OrderNumber As String, ByVal CompanyNumber As String, ByVal Account As String)
End Interface
End Namespace
