' Declares a read-only view that pairs a household member with the columns of a volunteer service
' history. The household side has household and member identifiers and a last-first name. The
' history side repeats every column except the audit fields and ServiceEndDateString. No member
' has a setter, so callers can only read these rows. Option Strict Off allows late binding and
' implicit narrowing conversions in this file.
Option Strict Off

Imports System
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Partial Public Interface ICustomerVolunteerServiceHistoryHouseholdMemberView
        Inherits IBusinessObject

#Region " Properties "

        ReadOnly Property CustomerHouseholdMemberId() As Long        'PK
        ''' <summary>
        ''' The household identifier is a String, while the member identifier above is a Long, so
        ''' the two keys cannot be compared without a conversion.
        ''' </summary>
        ReadOnly Property CustomerHouseholdId() As String        'PK
        ReadOnly Property LastFirstName() As String
        ReadOnly Property CustomerVolunteerServiceHistoryId() As Long 'PK
        ReadOnly Property OrganizationId As String
        ReadOnly Property OrganizationUnitId As String
        ReadOnly Property MasterCustomerId As String
        ReadOnly Property SubCustomerId As Integer
        ReadOnly Property VolunteerTypeCode() As ICode
        ReadOnly Property VolunteerTypeCodeString() As String
        ReadOnly Property VolunteerClassCode() As ICode
        ReadOnly Property VolunteerClassCodeString() As String
        ReadOnly Property ServiceStartDate() As Date
        ReadOnly Property ServiceEndDate() As Date
        ReadOnly Property SecurityLevelCode() As ICode
        ReadOnly Property SecurityLevelCodeString() As String
        ReadOnly Property VolunteerLevelCode() As ICode
        ReadOnly Property VolunteerLevelCodeString() As String
        ReadOnly Property TerminationReasonCode() As ICode
        ReadOnly Property TerminationReasonCodeString() As String
        ReadOnly Property VolunteerServiceSourceCode() As ICode
        ReadOnly Property VolunteerServiceSourceCodeString() As String
        ReadOnly Property Comments() As String
#End Region

    End Interface
End Namespace
