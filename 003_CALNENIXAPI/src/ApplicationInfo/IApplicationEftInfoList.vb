' Declares the typed collection contract for IApplicationEft items on top of
' IBusinessObjectCollection. Callers read items through an Integer index or look one up with an
' Integer id. They build items with CreateNew or AddNew and attach or detach them with Add and
' Remove. Fill loads the collection from an organization, an organization unit and a Long
' EFTAccountId.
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
Imports CALNENIX.API.UserSecurityInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.InventoriedProductInfo
Imports CALNENIX.API.ProductOrderInfo
Imports CALNENIX.API.ServiceOrderInfo
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.SolicitationCodeInfo
Imports CALNENIX.API.FundRaisingInfo

Namespace ApplicationInfo

    Public Interface IApplicationEftInfoList
        Inherits IBusinessObjectCollection


        ''' <summary>
        ''' Default makes this the indexer, so a list can be read as list(n). It is read-only, so
        ''' callers cannot assign an item through it.
        ''' </summary>
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationEft

        Function FindItem(ByVal nId As Integer) As IApplicationEft

        Function CreateNew() As IApplicationEft


        ''' <summary>
        ''' Overloads lets these typed members sit beside any same-named members from
        ''' IBusinessObjectCollection rather than hiding them by name.
        ''' </summary>
        Overloads Function AddNew() As IApplicationEft

        Overloads Function Add(ByVal Item As IApplicationEft) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEft)

        ''' <summary>
        '''   Will Fill the object with data.
        ''' </summary>
        ''' <param name="EftAccountId"></param>
        ''' <remarks></remarks>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal EFTAccountId As Long)

    End Interface

End Namespace
