' Describes one line of an INV610 mapping for a warehouse in an organization and unit. A line
' holds a Decimal SequenceNumber, a field-name code and a Decimal FieldLength, together with
' read-only audit and concurrency fields.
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

    Public Interface IINV610MappingDetail
        Inherits IBusinessObject


        ''' <summary>
        ''' SequenceNumber is a Decimal rather than an Integer, matching the Decimal that
        ''' IINV610MappingDetails.Fill receives.
        ''' </summary>
        Property SequenceNumber() As Decimal

        Property FieldNameCode() As ICode

        Property FieldNameCodeString() As String

        ''' <summary>
        ''' FieldNameCode follows the ICode-and-String pairing, while FieldLength is a plain
        ''' Decimal.
        ''' </summary>
        Property FieldLength() As Decimal


        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' The scope keys come after the audit fields and are settable, and Fill takes them before
        ''' SequenceNumber.
        ''' </summary>
        Property WarehouseId() As String
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
    End Interface

End Namespace
