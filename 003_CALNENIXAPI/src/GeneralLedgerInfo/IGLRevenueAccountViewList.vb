' Defines a flat view of a revenue and deferred account pairing, giving each account's description
' and company number, and a list of such rows. Every field except ActiveFlag is read-only.
Imports System.Data.Common
Imports CALNENIX.API.ApplicationInfo
Imports System.Data.SqlClient
Imports CALNENIX.API.Core
Imports System.Data.OleDb
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.SolicitorInfo
Imports CALNENIX.API.GivingSocietyInfo
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.FinancialInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.UserSecurityInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.InventoriedProductInfo
Imports CALNENIX.API.ProductOrderInfo
Imports CALNENIX.API.ServiceOrderInfo
Imports CALNENIX.API.SolicitationCodeInfo

Namespace GeneralLedgerInfo

    Public Interface IGLRevenueAccountView
        Inherits IBusinessObject

        ReadOnly Property OrganizationId() As String

        ReadOnly Property OrganizationUnitId() As String

        ReadOnly Property Subsystem() As String

        ReadOnly Property RevenueAccount() As String

        ReadOnly Property RevAccountDescription() As String

        ReadOnly Property RevCompanyNumber() As String

        ReadOnly Property DeferredAccount() As String

        ''' <summary>
        ''' The description and company number for the deferred account use the Definition prefix
        ''' rather than Deferred. DefinitionAccountDescription and DefinitionCompanyNumber therefore
        ''' sit with DeferredAccount.
        ''' </summary>
        ReadOnly Property DefinitionAccountDescription() As String

        ReadOnly Property DefinitionCompanyNumber() As String

        ''' <summary>
        ''' ActiveFlag is the only writable member, so an edit through this view can change nothing
        ''' else.
        ''' </summary>
        Property ActiveFlag() As Boolean

    End Interface

    Public Interface IGLRevenueAccountViewList
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLRevenueAccountView

        Function CreateNew() As IGLRevenueAccountView

        Function AddNew() As IGLRevenueAccountView

        Function Add(ByVal Item As IGLRevenueAccountView) As Integer

        Sub Remove(ByVal Item As IGLRevenueAccountView)

        ''' <summary>
        ''' Unlike the AR and cash account view lists, this list declares Fill. It takes the same
        ''' five keys as IGLRevenueAccountPairs.Fill, so rows can be loaded by organization, unit,
        ''' subsystem and the two accounts.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Subsystem As String, ByVal RevenueAccount As String, ByVal DeferredAccount As String)

    End Interface

End Namespace
