' Link between a list and a related list, scoped by organization and unit, with an ExclusionFlag
' and a settable RecordCount and Description. Department and MarketingListInfo are read-only, as
' are the audit and concurrency fields.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
    Public Interface IMarketingRelatedList
        Inherits CALNENIX.API.Core.IBusinessObject
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ExclusionFlag() As Boolean
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property ListCode() As String
        Property RelatedListCode() As String
        ReadOnly Property MarketingListInfo() As IMarketingListMaster
        Property RecordCount() As Long
        Property Description() As String
        ReadOnly Property Department() As String
    End Interface
End Namespace
