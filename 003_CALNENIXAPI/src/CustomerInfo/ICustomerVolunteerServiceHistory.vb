' Declares the contract for one period of volunteer service by a customer. It is keyed by a Long
' identifier and attached to organization, unit and master/sub customer identifiers. It holds
' start and end dates plus coded type, class, security level, volunteer level, termination reason
' and source. Each code is exposed as an ICode and as a String, alongside comments and read-only
' audit fields.
Imports System
Imports CALNENIX.API.Core

Namespace CustomerInfo
	Partial Public Interface ICustomerVolunteerServiceHistory
        Inherits IBusinessObject

#Region " Properties "
#Region " Primary Keys "
        Property CustomerVolunteerServiceHistoryId() As Long 'PK
#End Region

#Region " Foreign Keys "
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property MasterCustomerId As String
        Property SubCustomerId As Integer

#End Region
#Region " Columns "
        Property VolunteerTypeCode() As ICode
        Property VolunteerTypeCodeString() As String
        Property VolunteerClassCode() As ICode
        Property VolunteerClassCodeString() As String
        ''' <summary>
        ''' Both dates are the value type Date and cannot hold Nothing; an unassigned one reads as
        ''' the type's default value.
        ''' </summary>
        Property ServiceStartDate() As Date
        Property ServiceEndDate() As Date
        Property SecurityLevelCode() As ICode
        Property SecurityLevelCodeString() As String
        Property VolunteerLevelCode() As ICode
        Property VolunteerLevelCodeString() As String
        Property TerminationReasonCode() As ICode
        Property TerminationReasonCodeString() As String
        Property VolunteerServiceSourceCode() As ICode
        Property VolunteerServiceSourceCodeString() As String
        Property Comments() As String
        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
#End Region
        ''' <summary>
        ''' This String counterpart of ServiceEndDate sits outside the columns region and is
        ''' ReadOnly. The end date itself is written only through ServiceEndDate.
        ''' </summary>
        ReadOnly Property ServiceEndDateString() As String
#End Region

    End Interface
End Namespace
