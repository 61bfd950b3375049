' Declares the contract for security application records and for the collection that holds them,
' with no implementation. The collection indexes, creates, adds and removes elements, and loads
' them through Fill using an application name that matches the element's Application property.
' Each application exposes its related operations, tabs, menu items, metadata, quick help,
' reporting and online-report collections as read-only properties, so callers reach an
' application's children by walking from the application rather than by assigning them.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ReportingInfo
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MetadataInfo
Imports CALNENIX.API.PersonaSecurityInfo

Namespace SecurityInfo

Public Interface ISecurityApplications
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityApplication
    Function CreateNew() As ISecurityApplication
    Function AddNew() As ISecurityApplication
    Function Add(Item As ISecurityApplication) As Integer
    Sub Remove(Item As ISecurityApplication)
    Sub Fill(Application As String)

End Interface

Public Interface ISecurityApplication
   Inherits IBusinessObject

    Property Application() As String
    Property ApplicationDescription() As String
    Property IconFile() As String
    Property AllowCustomizationFlag() As Boolean
    Property AllowDynamicFormsFlag() As Boolean
    Property BatchApplicationFlag() As Boolean
    ''' <summary>
    ''' The audit members and ConcurrencyId have only getters, so callers cannot set them through
    ''' this interface.
    ''' </summary>
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property ApplicationMetadatasView() As IApplicationMetadatasView
    ReadOnly Property ApplicationQuickHelpList() As IApplicationQuickHelpList
    ReadOnly Property CustomerDuplicateMatchFunctions() As ICustomerDuplicateMatchFunctions
    ReadOnly Property MetadataForms() As IMetadataForms
    ReadOnly Property ApplicationOperations() As ISecurityApplicationOperations
    ReadOnly Property ApplicationTabs() As ISecurityApplicationTabs
    ReadOnly Property MenuItems() As ISecurityMenuItems
    ReadOnly Property ReportingApplication() As IReportingApplication
    ReadOnly Property ReportingApplicationLinks() As IReportingApplicationLinks
    Property WebApplicationFlag() As Boolean
    Property WebApplicationUrl() As String
    Property ContextHelpId() As String
    ''' <summary>
    ''' Subsystem is offered both as an ICode and as a plain string through SubsystemString, and
    ''' both are read-write.
    ''' </summary>
    Property Subsystem() As ICode
    Property SubsystemString() As String
    ReadOnly Property PSMOnlineReports() As IPersonaSecurityOnlineReports

End Interface

End Namespace
