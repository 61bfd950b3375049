' One chapter history entry. It records a customer's postal code and primary search group as
' Old/New String pairs, is keyed by a Long id, and carries read-only audit and concurrency fields.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Cache

Namespace CustomerInfo

    Public Interface ICustomerChapterHistory
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

#Region " From tt_a_cust_chapter_history table"

        Property CustomerChapterHistoryId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property OldPostalCode() As String
        Property NewPostalCode() As String
        Property OldPrimarySearchGroup() As String
        Property NewPrimarySearchGroup() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

#End Region

#End Region

    End Interface

End Namespace
