' Declares a volunteer event and the event collection. An event has department, status, category,
' creation source, country and state as ICode and string pairs, plus a date range, location and
' purpose. It names a primary contact and a committee by customer id pairs and can link to a
' product. The event exposes its jobs through VolEventJobs and its resolved customers and product
' as read-only objects. DeleteEvent is its only method.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo

Namespace VolunteerInfo

    Public Interface IVolunteerEvent
        Inherits IBusinessObject

        Property VolunteerEventId() As Long

        Property OrganizationId() As String
        Property OrganizationUnitId() As String

        Property DepartmentCode() As ICode
        Property DepartmentCodeString() As String

        Property EventDescription() As String
        Property EventStartDate() As DateTime
        Property EventEndDate() As DateTime

        Property EventStatusCode() As ICode
        Property EventStatusCodeString() As String
        Property EventCategoryCode() As ICode
        Property EventCategoryCodeString() As String

        ''' <summary>
        ''' The primary contact is a master id string and an integer sub id, and PrimaryContactInfo
        ''' returns the matching ICustomer.
        ''' </summary>
        Property PrimaryContactMasterCustomer() As String
        Property PrimaryContactSubCustomer() As Integer

        Property EventLocation() As String
        Property EventLocationAddr() As String
        Property EventCity() As String
        Property EventPurpose() As String

        Property VolunteerQuantity() As Long

        Property EventCreationSourceCode() As ICode
        Property EventCreationSourceCodeString() As String

        ''' <summary>
        ''' The committee uses the same id pair form, and EventCommitteeInfo returns the matching
        ''' ICustomer.
        ''' </summary>
        Property EventCommitteeMasterCustomer() As String
        Property EventCommitteeSubCustomer() As Integer

        ''' <summary>
        ''' The product appears as a Long id and as parent product and product code strings, while
        ''' EventProductInfo returns it as an IProduct.
        ''' </summary>
        Property EventProductId() As Long
        Property EventParentProduct() As String
        Property EventProductCode() As String

        Property PublishToWebFlag() As Boolean

        Property IncludeInCalendarFlag() As Boolean

        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

#Region " CSLA Objects "

        ReadOnly Property PrimaryContactInfo() As ICustomer
        ReadOnly Property EventCommitteeInfo() As ICustomer
        ''' <summary>
        ''' VolEventJobs returns IVolunteerEventJobs, whose items point back here through EventInfo.
        ''' </summary>
        ReadOnly Property VolEventJobs() As IVolunteerEventJobs

#End Region

        Property EventCode() As String
        Property EventSubcode() As String

#Region " CSLA Objects "

        ReadOnly Property EventProductInfo() As IProduct

#End Region

        ''' <summary>
        ''' DeleteEvent takes no arguments and returns a Boolean.
        ''' </summary>
        Function DeleteEvent() As Boolean

        Property EventCountryCode As ICode

        Property EventCountryCodeString As String

        Property EventStateCode As ICode

        Property EventStateCodeString As String
        Property AbstractCallCode As String
    End Interface

    Public Interface IVolunteerEvents
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IVolunteerEvent

        Overloads Function CreateNew() As IVolunteerEvent
        Overloads Function AddNew() As IVolunteerEvent
        Overloads Function Add(ByVal Item As IVolunteerEvent) As Integer
        Overloads Sub Remove(ByVal Item As IVolunteerEvent)

        ''' <summary>
        ''' Fill takes a single Long event id.
        ''' </summary>
        Overloads Sub Fill(ByVal VolunteerEventId As Long)
    End Interface

End Namespace
