' Defines a flat view of an AR and Ppl account pairing and a list type for such rows. Each side of
' the pairing carries its own account, description, company number and class. Only ActiveFlag can
' be set. Unlike IGLARAccountPairs, the list declares no Fill, so it offers only indexing,
' creation, add and remove.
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

    Public Interface IGLARPplAccountView
        Inherits IBusinessObject

        ReadOnly Property OrganizationId() As String

        ReadOnly Property OrganizationUnitId() As String

        ReadOnly Property Subsystem() As String

        ReadOnly Property ARAccount() As String

        ReadOnly Property ARAccountDescription() As String

        ReadOnly Property ARCompanyNumber() As String

        ''' <summary>
        ''' Only the AR side has its class in both ICode and String form. The Ppl side exposes
        ''' PplAccountClass as a plain String, next to PplAccountClassDescription.
        ''' </summary>
        ReadOnly Property AccountClassCode() As ICode

        ReadOnly Property AccountClassCodeString() As String

        ReadOnly Property ARAccountClassDescription() As String

        ReadOnly Property PplAccount() As String

        ReadOnly Property PplAccountDescription() As String

        ReadOnly Property PplCompanyNumber() As String

        ReadOnly Property PplAccountClass() As String

        ReadOnly Property PplAccountClassDescription() As String

        ReadOnly Property Purpose() As String


        ''' <summary>
        ''' This is the sole writable member, so a view row edited through this interface can change
        ''' only this flag.
        ''' </summary>
        Property ActiveFlag() As Boolean
    End Interface

    ''' <summary>
    ''' Because no Fill is declared here, any loading of rows has to come from members inherited
    ''' from IBusinessObjectCollection or from code outside this interface.
    ''' </summary>
    Public Interface IGLARPplAccountViewList
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLARPplAccountView

        Function CreateNew() As IGLARPplAccountView

        Function AddNew() As IGLARPplAccountView

        Function Add(ByVal Item As IGLARPplAccountView) As Integer

        Sub Remove(ByVal Item As IGLARPplAccountView)

    End Interface

End Namespace
