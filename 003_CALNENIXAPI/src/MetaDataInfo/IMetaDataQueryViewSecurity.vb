' Declares one security row that pairs a user group with a query view within an organization and
' organization unit, with read-only audit values.
Namespace MetaDataInfo

Partial Public Interface IMetaDataQueryViewSecurity
    Inherits CALNENIX.API.Core.IBusinessObject


    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property UserGroup() As String
    Property ViewName() As String

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long

End Interface

End Namespace
