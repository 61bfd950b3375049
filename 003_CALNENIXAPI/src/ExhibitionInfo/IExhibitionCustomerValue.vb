' Declares the contract for an exhibitor's standing within an organization and unit. It is keyed
' by master/sub customer plus organization identifiers. It holds a Decimal priority value, the
' last show as a String, Integer total and consecutive show counts, read-only audit fields and a
' LastShowSince date.
Imports System
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionCustomerValue
        Inherits IBusinessObject

#Region " Properties "

        Property MasterCustomerId() As String  'PK
        Property SubCustomerId() As Integer  'PK
        Property OrganizationId() As String  'PK
        Property OrganizationUnitId() As String  'PK
        Property PriorityValue() As Decimal
        ''' <summary>
        ''' LastShow is a String, while LastShowSince at the end is a Date, so they are separate
        ''' values rather than two forms of one.
        ''' </summary>
        Property LastShow() As String
        Property TotalShows() As Integer
        Property ConsecutiveShows() As Integer

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        Property LastShowSince() As Date

#End Region

    End Interface
End Namespace
