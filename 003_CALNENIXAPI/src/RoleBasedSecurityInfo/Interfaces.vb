' Declares the data contracts for role-based security: users, group memberships, secured objects
' with their types, properties and permissions, and per-user options and organization-unit
' permissions. Each record interface inherits Core.IBusinessObject. Each has a matching collection
' interface that inherits Core.IBusinessObjectCollection and declares the same set of members: an
' Integer-indexed default Item, CreateNew, AddNew, Add, Remove and Fill. Fill's parameters mirror
' the identifying fields of the record type the collection holds. Records reach their children
' through read-only collection properties: an object type to its objects, an object to its
' permissions and properties, and a user to group memberships and options.
Namespace RoleBasedSecurityInfo

#Region "Interfaces"
    Public Interface IRoleBasedSecurityGroupMember
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        ''' <summary>
        ''' UserId and GroupId together name one membership; IRoleBasedSecurityGroupMembers.Fill
        ''' takes the same pair of Strings.
        ''' </summary>
        Property UserId() As String
        Property GroupId() As String
        ''' <summary>
        ''' ActiveFlag is a String on most records here but a Boolean on IRoleBasedSecurityUser, so
        ''' code that reads flags across types cannot treat them the same way.
        ''' </summary>
        Property ActiveFlag() As String

        ''' <summary>
        ''' The audit fields and ConcurrencyId are read-only on every record interface in this
        ''' namespace, so callers can inspect them but cannot assign them. ConcurrencyId is Decimal
        ''' here, while the sales force automation records use Int64.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Decimal
#End Region

    End Interface

    Public Interface IRoleBasedSecurityGroupMembers
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        ''' <summary>
        ''' Item is indexed by position, not by key; finding a member by UserId or GroupId means
        ''' using Fill or scanning the collection.
        ''' </summary>
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityGroupMember

        ''' <summary>
        ''' CreateNew and AddNew both return a member and take no arguments; Add takes an existing
        ''' instance and returns an Integer, and Remove takes the instance itself rather than an
        ''' index.
        ''' </summary>
        Function CreateNew() As IRoleBasedSecurityGroupMember
        Function AddNew() As IRoleBasedSecurityGroupMember
        Function Add(ByVal Item As IRoleBasedSecurityGroupMember) As Integer
        Sub Remove(ByVal Item As IRoleBasedSecurityGroupMember)

        ''' <summary>
        ''' The argument order is GroupId then UserId, the reverse of the property order on the
        ''' member, so positional callers must match it carefully.
        ''' </summary>
        Sub Fill(ByVal GroupId As String, ByVal UserId As String)
#End Region

    End Interface

    Public Interface IRoleBasedSecurityObject
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        ''' <summary>
        ''' NamespaceId and ObjectId are the pair that IRoleBasedSecurityObjects.Fill takes, and
        ''' that each object permission and object property also carries, tying those child records
        ''' back to this object.
        ''' </summary>
        Property NamespaceId() As String
        Property ObjectId() As String
        ''' <summary>
        ''' ObjectTypeId is a plain String with no navigation property to
        ''' IRoleBasedSecurityObjectType; the link runs the other way, through that type's Objects
        ''' collection.
        ''' </summary>
        Property ObjectTypeId() As String
        Property ObjectName() As String
        Property ActiveFlag() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Decimal

        ''' <summary>
        ''' Permissions and Properties are read-only, so callers change the child sets through the
        ''' returned collections' Add, AddNew and Remove rather than by replacing the collections.
        ''' </summary>
        ReadOnly Property Permissions() As IRoleBasedSecurityObjectPermissions
        ReadOnly Property Properties() As IRoleBasedSecurityObjectProperties
#End Region

    End Interface

    Public Interface IRoleBasedSecurityObjectPermission
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property NamespaceId() As String
        Property ObjectId() As String
        ''' <summary>
        ''' GroupId ties the permission to a group, PermissionId to a permission, and NamespaceId
        ''' plus ObjectId to the secured object; the collection's Fill takes these four in the order
        ''' NamespaceId, ObjectId, GroupId, PermissionId.
        ''' </summary>
        Property GroupId() As String
        Property PermissionId() As String
        Property ActiveFlag() As String
        ''' <summary>
        ''' AllowFlag and DenyFlag are separate String properties, so one record can carry both;
        ''' this interface does not define which one prevails when both are set.
        ''' </summary>
        Property AllowFlag() As String
        Property DenyFlag() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Decimal
#End Region

    End Interface

    Public Interface IRoleBasedSecurityObjectPermissions
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityObjectPermission

        Function CreateNew() As IRoleBasedSecurityObjectPermission
        Function AddNew() As IRoleBasedSecurityObjectPermission
        Function Add(ByVal Item As IRoleBasedSecurityObjectPermission) As Integer
        Sub Remove(ByVal Item As IRoleBasedSecurityObjectPermission)

        Sub Fill(ByVal NamespaceId As String,
            ByVal ObjectId As String, ByVal GroupId As String, ByVal PermissionId As String)
#End Region

    End Interface

    Public Interface IRoleBasedSecurityObjectProperty
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property NamespaceId() As String
        Property ObjectId() As String
        ''' <summary>
        ''' ObjectPropertyId is the third key alongside NamespaceId and ObjectId, matching the three
        ''' arguments of IRoleBasedSecurityObjectProperties.Fill.
        ''' </summary>
        Property ObjectPropertyId() As String
        Property ObjectPropertyName() As String
        Property ActiveFlag() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Decimal
#End Region

    End Interface

    Public Interface IRoleBasedSecurityObjectProperties
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityObjectProperty

        Function CreateNew() As IRoleBasedSecurityObjectProperty
        Function AddNew() As IRoleBasedSecurityObjectProperty
        Function Add(ByVal Item As IRoleBasedSecurityObjectProperty) As Integer
        Sub Remove(ByVal Item As IRoleBasedSecurityObjectProperty)

        Sub Fill(ByVal NamespaceId As String,
            ByVal ObjectId As String, ByVal ObjectPropertyId As String)
#End Region

    End Interface

    Public Interface IRoleBasedSecurityObjectType
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property TypeId() As String
        Property Description() As String
        Property ActiveFlag() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Decimal

        ''' <summary>
        ''' Objects returns a collection whose Fill takes NamespaceId and ObjectId, not TypeId.
        ''' </summary>
        ReadOnly Property Objects() As IRoleBasedSecurityObjects
#End Region

    End Interface

    Public Interface IRoleBasedSecurityObjectTypes
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityObjectType

        Function CreateNew() As IRoleBasedSecurityObjectType
        Function AddNew() As IRoleBasedSecurityObjectType
        Function Add(ByVal Item As IRoleBasedSecurityObjectType) As Integer
        Sub Remove(ByVal Item As IRoleBasedSecurityObjectType)

        ''' <summary>
        ''' Fill takes TypeId alone, matching the single key on IRoleBasedSecurityObjectType.
        ''' </summary>
        Sub Fill(ByVal TypeId As String)
#End Region

    End Interface

    Public Interface IRoleBasedSecurityObjects
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityObject

        Function CreateNew() As IRoleBasedSecurityObject
        Function AddNew() As IRoleBasedSecurityObject
        Function Add(ByVal Item As IRoleBasedSecurityObject) As Integer
        Sub Remove(ByVal Item As IRoleBasedSecurityObject)

        Sub Fill(ByVal NamespaceId As String, ByVal ObjectId As String)
#End Region

    End Interface

    Public Interface IRoleBasedSecurityPermission
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property PermissionId() As String
        Property PermissionName() As String
        Property ActiveFlag() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Decimal

        ''' <summary>
        ''' ObjectPermissions uses the same collection type as IRoleBasedSecurityObject.Permissions,
        ''' so both paths return IRoleBasedSecurityObjectPermission records.
        ''' </summary>
        ReadOnly Property ObjectPermissions() As IRoleBasedSecurityObjectPermissions
#End Region

    End Interface

    Public Interface IRoleBasedSecurityPermissions
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityPermission

        Function CreateNew() As IRoleBasedSecurityPermission
        Function AddNew() As IRoleBasedSecurityPermission
        Function Add(ByVal Item As IRoleBasedSecurityPermission) As Integer
        Sub Remove(ByVal Item As IRoleBasedSecurityPermission)

        Sub Fill(ByVal PermissionId As String)
#End Region

    End Interface

    Public Interface IRoleBasedSecurityUser
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property UserId() As String
        Property Password() As String
        Property UserName() As String
        Property Description() As String
        Property ActiveFlag() As Boolean
        ''' <summary>
        ''' The last login and logout stamps are writable, unlike the audit dates below, so whatever
        ''' code records a session has to set them itself.
        ''' </summary>
        Property LastLoginDateTime() As Date
        Property LastLogoutDateTime() As Date

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Decimal

        ''' <summary>
        ''' GroupMembers links the user to groups through membership records; RoleBasedUserOptions
        ''' returns a collection of option records, each carrying UserId.
        ''' </summary>
        ReadOnly Property GroupMembers() As IRoleBasedSecurityGroupMembers
        ReadOnly Property RoleBasedUserOptions() As IRoleBasedSecurityUserOptions

#End Region

    End Interface

    Public Interface IRoleBasedSecurityUserOrganizationUnitPermission
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property UserId() As String
        ''' <summary>
        ''' UserId, OrganizationId and OrganizationUnitId are the three arguments of the
        ''' collection's Fill, in that same order.
        ''' </summary>
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ActiveFlag() As String
        ''' <summary>
        ''' DefaultFlag is a String like ActiveFlag; the interface sets no limit on how many of a
        ''' user's unit permissions may carry it.
        ''' </summary>
        Property DefaultFlag() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Decimal
#End Region

    End Interface

    Public Interface IRoleBasedSecurityUserOrganizationUnitPermissions
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityUserOrganizationUnitPermission

        Function CreateNew() As IRoleBasedSecurityUserOrganizationUnitPermission
        Function AddNew() As IRoleBasedSecurityUserOrganizationUnitPermission
        Function Add(ByVal Item As IRoleBasedSecurityUserOrganizationUnitPermission) As Integer
        Sub Remove(ByVal Item As IRoleBasedSecurityUserOrganizationUnitPermission)

        Sub Fill(ByVal UserId As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
#End Region

    End Interface

    Public Interface IRoleBasedSecurityUserOption
        Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
        Property UserId() As String
        Property SegmentControlFlag() As Boolean
        Property Language() As String
        Property SuperUserFlag() As Boolean
        Property ShowPortalFlag() As Boolean
        Property ShowWizardIntroFlag() As Boolean
        ''' <summary>
        ''' SecurityLevel is an Integer with no range declared by the contract.
        ''' </summary>
        Property SecurityLevel() As Integer
        Property BroadcastUserId() As String
        Property BroadcastPassword() As String
        Property ReplyToEmailAddress() As String
        Property FaxEmailAddress() As String
        Property FaxName() As String


        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Decimal
#End Region

    End Interface

    Public Interface IRoleBasedSecurityUserOptions
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityUserOption

        Function CreateNew() As IRoleBasedSecurityUserOption
        Function AddNew() As IRoleBasedSecurityUserOption
        Function Add(ByVal Item As IRoleBasedSecurityUserOption) As Integer
        Sub Remove(ByVal Item As IRoleBasedSecurityUserOption)

        ''' <summary>
        ''' Fill takes UserId alone, the same single key that IRoleBasedSecurityUsers.Fill takes.
        ''' </summary>
        Sub Fill(ByVal UserId As String)
#End Region

    End Interface

    Public Interface IRoleBasedSecurityUsers
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Methods"
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityUser

        Function CreateNew() As IRoleBasedSecurityUser
        Function AddNew() As IRoleBasedSecurityUser
        Function Add(ByVal Item As IRoleBasedSecurityUser) As Integer
        Sub Remove(ByVal Item As IRoleBasedSecurityUser)

        Sub Fill(ByVal UserId As String)
#End Region

    End Interface

#End Region

End Namespace
