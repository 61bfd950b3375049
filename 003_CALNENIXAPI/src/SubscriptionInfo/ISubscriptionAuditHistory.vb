' Declares subscription audit statement figures and their collection, keyed by OrganizationId,
' OrganizationUnitId, ParentProduct and StatementDate, the four arguments of Fill. Each record
' carries read-write Decimal amounts for post-expire, average annual price, qualified non-paid,
' circulation claim year and qualified paid.
Imports CALNENIX.API.Core

Namespace SubscriptionInfo

    Public Interface ISubscriptionAuditHistories
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionAuditHistory
        Function CreateNew() As ISubscriptionAuditHistory
        Function AddNew() As ISubscriptionAuditHistory
        Function Add(ByVal Item As ISubscriptionAuditHistory) As Integer
        Sub Remove(ByVal Item As ISubscriptionAuditHistory)
        Sub Fill(OrganizationId As String, OrganizationUnitId As String, ParentProduct As String, StatementDate As Date)

    End Interface

    Public Interface ISubscriptionAuditHistory
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ParentProduct() As String
        Property StatementDate() As Date
        Property PostExpire() As Decimal
        Property AverageAnnualPrice() As Decimal
        Property QualifiedNonPaid() As Decimal
        Property CirculationClaimYear() As Decimal
        Property QualifiedPaid() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' TotalQualified is a Long with only a getter, so callers cannot set it alongside the
        ''' Decimal figures, and its value is supplied by the implementation.
        ''' </summary>
        ReadOnly Property TotalQualified() As Long

    End Interface

End Namespace
