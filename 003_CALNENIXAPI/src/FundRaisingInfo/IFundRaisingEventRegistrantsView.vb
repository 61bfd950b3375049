' Declares a registrant summary row with a customer key, label name, event detail id and name,
' credit amount and registrant id, all settable. It also has a read-only walker transactions list.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventRegistrantsView
        Inherits IBusinessObject

#Region " Properties "

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property LabelName() As String
        Property FundRaisingEventDetailId() As Long
        Property EventName() As String
        Property CreditAmount() As Decimal
        Property FundRaisingEventRegistrantId() As Long
        ReadOnly Property WalkerTransactions As IFundRaisingWalkerTransactionsViewList
#End Region 'Properties

    End Interface

End Namespace
