' Describes one per-user key/value setting as an IBusinessObject: a UserId, a PropertyKey and its
' PropertyValue, plus audit and concurrency fields.
Imports System.Data.Common
Imports CALNENIX.API.ApplicationInfo
Imports System.Data.SqlClient
Imports CALNENIX.API.Core
Imports System.Data.OleDb


Imports CALNENIX.API.FinancialInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.UserSecurityInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.InventoriedProductInfo
Imports CALNENIX.API.ProductOrderInfo
Imports CALNENIX.API.ServiceOrderInfo
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.SolicitationCodeInfo

Namespace ApplicationInfo

    Public Interface IApplicationUserProperties
        Inherits IBusinessObject

        Property UserId() As String
        Property PropertyKey() As String
        Property PropertyValue() As String
        Property AddedBy() As String
        ''' <summary>
        ''' AddedOn is the only read-only member here. AddedBy, ChangedBy, ChangedOn and
        ''' ConcurrencyId can all be set through this interface.
        ''' </summary>
        ReadOnly Property AddedOn() As Date
        Property ChangedBy() As String
        Property ChangedOn() As Date
        Property ConcurrencyId() As Long

    End Interface

End Namespace
