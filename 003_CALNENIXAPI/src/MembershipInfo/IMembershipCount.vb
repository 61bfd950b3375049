' Declares a membership count record and its typed collection, whose Fill takes a product id and a
' count date. The record keeps per-category counts for proforma, active, new, renewed, cancelled,
' continuing, and transferred in and out. These counts are settable Long values held next to
' organization, subgroup and member group fields.
Namespace MembershipInfo
  Public Interface IMembershipCount
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' Fully encrypted product id
    ''' </summary>
    Property ProductId() As Long

    Property CountDate() As Date
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property SubgroupMasterCustomer() As String
    Property SubgroupSubCustomer() As Integer
    ''' <summary>
    ''' MemberGroup is exposed both as an ICode and as MemberGroupString.
    ''' </summary>
    Property MemberGroup() As CALNENIX.API.Core.ICode
    Property MemberGroupString() As String
    Property Level1() As String
    Property Level2() As String
    Property Level3() As String
    ReadOnly Property Description() As String
    Property ParentProduct() As String
    Property ProductCode() As String
    Property ProformaCount() As Long
    Property ActiveCount() As Long
    Property NewCount() As Long
    Property RenewedCount() As Long
    Property CancelledCount() As Long
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    Property ContinuingCount() As Long
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ''' <summary>
    ''' ConcurrencyId is Long here, which is the same 64-bit type as the Int64 used elsewhere in
    ''' this namespace.
    ''' </summary>
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' TotalCount is read-only and typed Integer, unlike the settable Long category counts, so
    ''' callers can read it but never assign it.
    ''' </summary>
    ReadOnly Property TotalCount() As Integer
    Property TransferredInCount() As Long
    Property TransferredOutCount() As Long
  End Interface

  Public Interface IMembershipCounts
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipCount
    Function CreateNew() As IMembershipCount
    Function AddNew() As IMembershipCount
    Function Add(ByVal Item As IMembershipCount) As Integer
    Sub Remove(ByVal Item As IMembershipCount)
    Sub Fill(ByVal ProductId As Long, ByVal CountDate As Date)
  End Interface

End Namespace
