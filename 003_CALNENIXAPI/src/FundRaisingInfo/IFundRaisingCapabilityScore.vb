' Contract for one capability score record of a customer, keyed by a Decimal id plus the
' customer's master and sub ids. It carries capability, inclination, calculated and assigned score
' codes, a DateFrom to DateTo span, comments and an active flag, all settable.
Option Strict Off
Imports System
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingCapabilityScore
    Inherits IBusinessObject

    '****************************************************************************************
    'Data Properties
    '****************************************************************************************
    Property FundRaisingCustomerCapabilityScoreId() As Decimal
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property CapabilityCode() As ICode
    Property CapabilityCodeString() As String
    Property InclinationCode() As ICode
    Property InclinationCodeString() As String
    ''' <summary>
    ''' The calculated and the assigned score are separate codes, each settable and each with its
    ''' own string twin.
    ''' </summary>
    Property CalculatedCapabilityScoreCode() As ICode
    Property CalculatedCapabilityScoreCodeString() As String
    Property AssignedCapabilityScoreCode() As ICode
    Property AssignedCapabilityScoreCodeString() As String
    Property DateFrom() As Date
    Property DateTo() As Date
    Property Comments() As String
    Property ActiveFlag() As Boolean
    ReadOnly Property AddedOn() As Date
    ReadOnly Property AddedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' These use the ID spelling rather than Id. VB names are case-insensitive, so callers may
    ''' write either spelling.
    ''' </summary>
    Property OrganizationID() As String
    Property OrganizationUnitID() As String

End Interface
End Namespace
