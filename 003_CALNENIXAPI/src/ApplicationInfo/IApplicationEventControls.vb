' Declares event-control setups at two levels: a base record per subsystem and event code, and
' per-organization-unit controls. The unit controls repeat the base record's email, internal
' email, activity and contact-tracking settings. A base record reaches its unit-level rows through
' ApplicationEventControls. Each unit control links onward to its email data, customers, details,
' recipient addresses and organization unit. CreateDefaultSetups on the control list takes an
' event code and subsystem and reports the outcome as a Boolean.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationEventControls
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Int32) As IApplicationEventControl
        Overloads Function CreateNew() As IApplicationEventControl
        Shadows Function AddNew() As IApplicationEventControl
        Function Add(ByVal Item As IApplicationEventControl) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEventControl)
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Subsystem As String, ByVal EventCode As String)

        ''' <summary>
        ''' The arguments run EventCode then Subsystem, the reverse of Fill's order. Both are
        ''' Strings, so swapping them compiles without error.
        ''' </summary>
        Function CreateDefaultSetups(ByVal EventCode As String, ByVal Subsystem As String) As Boolean

    End Interface

    Public Interface IApplicationEventControlBases
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Int32) As IApplicationEventControlBase
        Overloads Function CreateNew() As IApplicationEventControlBase
        Shadows Function AddNew() As IApplicationEventControlBase
        Function Add(ByVal Item As IApplicationEventControlBase) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEventControlBase)
        ''' <summary>
        ''' The base list is loaded by subsystem and event code only, with no organization
        ''' arguments.
        ''' </summary>
        Overloads Sub Fill(ByVal Subsystem As String, ByVal EventCode As String)
    End Interface

    Public Interface IApplicationEventControlBase
        Inherits IBusinessObject
        ''' <summary>
        ''' Subsystem and StaffUserId are plain Strings on the base record but ICode-plus-String
        ''' pairs on IApplicationEventControl. Copying between the two levels can go through the
        ''' String forms without conversion.
        ''' </summary>
        Property Subsystem As String
        Property EventCode As Core.ICode
        Property EventCodeString As String
        Property Description As String
        Property SendEmailFlag As Boolean
        Property EmailFromAddress As String
        Property EmailSubject As String
        Property EmailBody As String
        Property InternalOnlyFlag As Boolean
        Property InternalEmailSubject As String
        Property InternalEmailBody As String
        Property CreateActivityFlag As Boolean
        Property ActivityText As String
        Property CreateContactTrackingFlag As Boolean
        Property CallTopicCode As Core.ICode
        Property CallTopicCodeString As String
        Property FollowupDays As Integer
        Property StaffUserId As String
        Property DetailDisplayFlag As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property ApplicationEventControls() As IApplicationEventControls

    End Interface

    ''' <summary>
    ''' Holds the per-organization-unit copy of the base settings, adding OrganizationId,
    ''' OrganizationUnitId and several read-only links and previews.
    ''' </summary>
    Public Interface IApplicationEventControl
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property EventCode() As Core.ICode
        Property EventCodeString() As String
        Property Description() As String
        Property SendEmailFlag() As Boolean
        Property EmailFromAddress() As String
        Property EmailSubject() As String
        Property EmailBody() As String
        Property InternalOnlyFlag() As Boolean
        Property InternalEmailSubject() As String
        Property InternalEmailBody() As String
        Property CreateActivityFlag() As Boolean
        Property ActivityText() As String
        Property CreateContactTrackingFlag() As Boolean
        Property CallTopicCode() As Core.ICode
        Property CallTopicCodeString() As String
        Property FollowupDays() As Integer
        Property DetailDisplayFlag() As Boolean

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' EmailDataList, Customers, Details and EmailAddresses are read-only collection
        ''' properties. Callers work through the returned collections' AddNew or Add rather than
        ''' replacing a collection.
        ''' </summary>
        ReadOnly Property EmailDataList() As IApplicationEmailDataList

        ReadOnly Property Customers() As IApplicationEventCustomers
        ReadOnly Property Details() As IApplicationEventDetails
        Property Subsystem As Core.ICode
        Property SubsystemString As String
        ReadOnly Property EmailAddresses() As IApplicationEventEmailAddresses
        ReadOnly Property OrgInfo() As IApplicationOrganizationUnit
        Property StaffUserId As Core.ICode
        Property StaffUserIdString As String
        ''' <summary>
        ''' The three preview properties are read-only Strings, and callers cannot assign them
        ''' through this interface.
        ''' </summary>
        ReadOnly Property EmailMessagePreview() As String
        ReadOnly Property InternalEmailMessagePreview() As String
        ReadOnly Property ActivityMessagePreview() As String
        ReadOnly Property EventCodeOption1() As String
        ''' <summary>
        ''' EmailJobSubmitter is a settable Boolean, while IsEventReorder and EventCodeOption1 can
        ''' only be read.
        ''' </summary>
        Property EmailJobSubmitter As Boolean
        ReadOnly Property IsEventReorder As Boolean

    End Interface

End Namespace
