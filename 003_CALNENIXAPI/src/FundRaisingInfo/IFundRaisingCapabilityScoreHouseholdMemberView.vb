' Read-only view that joins a household member with a capability score row for that member's
' customer. The member is given by member id, household id and last-first name. Every property is
' getter-only, so these objects can be read but not edited through this interface.
Option Strict Off
Imports System
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingCapabilityScoreHouseholdMemberView
    Inherits IBusinessObject

    '****************************************************************************************
    'Data Properties
    '****************************************************************************************
    ReadOnly Property CustomerHouseholdMemberId() As Long
    ReadOnly Property CustomerHouseholdId() As String
    ReadOnly Property LastFirstName() As String
    ''' <summary>
    ''' The score id is a Long here, while IFundRaisingCapabilityScore declares the same-named id as
    ''' Decimal. Moving ids between the two involves a conversion, which Option Strict Off lets
    ''' happen implicitly.
    ''' </summary>
    ReadOnly Property FundRaisingCustomerCapabilityScoreId() As Long
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property MasterCustomerId() As String
    ReadOnly Property SubCustomerId() As Integer
    ReadOnly Property CapabilityCode() As ICode
    ReadOnly Property CapabilityCodeString() As String
    ReadOnly Property InclinationCode() As ICode
    ReadOnly Property InclinationCodeString() As String
    ReadOnly Property CalculatedCapabilityScoreCode() As ICode
    ReadOnly Property CalculatedCapabilityScoreCodeString() As String
    ReadOnly Property AssignedCapabilityScoreCode() As ICode
    ReadOnly Property AssignedCapabilityScoreCodeString() As String
    ReadOnly Property DateFrom() As Date
    ReadOnly Property DateTo() As Date
    ReadOnly Property Comments() As String
    ReadOnly Property ActiveFlag() As Boolean

End Interface
End Namespace
