' Declares the collection contract for IINV610MappingDetail lines on top of
' IBusinessObjectCollection. Its create, add, remove and fill members are all marked Overloads.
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

Namespace InventoriedProductInfo

    Public Interface IINV610MappingDetails
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IINV610MappingDetail

        ''' <summary>
        ''' Overloads lets these typed members sit beside any same-named members from
        ''' IBusinessObjectCollection rather than hiding them by name.
        ''' </summary>
        Overloads Function CreateNew() As IINV610MappingDetail

        Overloads Function AddNew() As IINV610MappingDetail

        Overloads Function Add(ByVal Item As IINV610MappingDetail) As Integer

        Overloads Sub Remove(ByVal Item As IINV610MappingDetail)

        ''' <summary>
        ''' Fill takes OrganizationId, OrganizationUnitId and WarehouseId as Strings and
        ''' SequenceNumber as a Decimal, the four scope and order values that each line carries.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal WarehouseId As String, ByVal SequenceNumber As Decimal)

    End Interface

End Namespace
