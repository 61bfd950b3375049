' Declares user groups and their collection. Each group is identified by OrganizationId,
' OrganizationUnitId and UserGroup, the three arguments of Fill. A group exposes five read-only
' collections: its members, its operation privileges, its menu group access entries, and
' application code and metadata query view security records from the imported namespaces. The
' element types of the first three collections each carry OrganizationId, OrganizationUnitId and
' UserGroup, so they share these key fields with the group.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.MetadataInfo

Namespace SecurityInfo

    Public Interface ISecurityUserGroups
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityUserGroup
        Function CreateNew() As ISecurityUserGroup
        Function AddNew() As ISecurityUserGroup
        Function Add(ByVal Item As ISecurityUserGroup) As Integer
        Sub Remove(ByVal Item As ISecurityUserGroup)
        Sub Fill(OrganizationId As String, OrganizationUnitId As String, UserGroup As String)

    End Interface

    Public Interface ISecurityUserGroup
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property UserGroup() As String
        Property UserGroupDescription() As String
        Property AllowCompanyChangeFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property GroupMembers() As ISecurityGroupMembers
        ReadOnly Property GroupPrivileges() As ISecurityGroupPrivileges
        ReadOnly Property MenuGroupAccesss() As ISecurityMenuGroupAccesss
        ReadOnly Property ApplicationCodeSecurities() As IApplicationCodeSecurities
        ReadOnly Property MetaDataQueryViewSecurities() As IMetaDataQueryViewSecurities

    End Interface

End Namespace
