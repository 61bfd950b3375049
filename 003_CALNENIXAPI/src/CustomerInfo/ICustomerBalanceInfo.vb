' Holds a customer's Decimal balances within an organization and unit: total, current and proforma
' balances, plus lifetime and fiscal year-to-date transaction amounts. AddedOn and ChangedOn are
' its only get-only stamps.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerBalanceInfo
        Inherits IBusinessObject

        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property TotalBalance As Decimal
        Property CurrentBalance As Decimal
        Property TransactionsLifetime As Decimal
        Property TransactionsFiscalYearToDate As Decimal

        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedOn As Date

        Property ProformaBalance As Decimal
    End Interface

End Namespace
