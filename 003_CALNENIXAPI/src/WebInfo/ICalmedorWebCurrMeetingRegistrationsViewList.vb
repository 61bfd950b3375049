' Declares a read-only view of a customer's meeting registration order lines and a list that holds
' these rows. Each row combines order data, meeting dates and description, product type and web
' display fields. It links to the meeting product, the web product view and the product. The list
' is filled by order number and line. GetSubProductsForAMeeting returns another list of the same
' type for a ship-to customer, product and order line.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.MeetingInfo
Imports CALNENIX.API.ProductInfo

Namespace WebInfo

#Region " ICalmedorWebCurrMeetingRegistrationsView Interface "

    Public Interface ICalmedorWebCurrMeetingRegistrationsView
        Inherits IBusinessObject

#Region " EXISTING TABLE PROPERTIES "

        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String

        ReadOnly Property OrderNumber() As String
        ''' <summary>
        ''' OrderLineNumber is Decimal here and in Fill, but GetSubProductsForAMeeting takes an
        ''' Integer, so a row's value must be converted; 2 converts cleanly, while a fractional
        ''' value would be rounded.
        ''' </summary>
        ReadOnly Property OrderLineNumber() As Decimal
        ReadOnly Property OrderDate() As Date
        ReadOnly Property ProductId() As Long
        ReadOnly Property ParentProduct() As String
        ReadOnly Property ProductCode() As String

        ReadOnly Property Meetingdesc() As String
        ReadOnly Property LineStatusCode() As ICode
        ReadOnly Property LineStatusCodeString() As String
        ReadOnly Property Meetingstartdate() As Date
        ReadOnly Property MeetingEndDate() As Date

        ReadOnly Property ShipMasterCustomerId() As String
        ReadOnly Property ShipSubCustomerId() As Integer
        ''' <summary>
        ''' RelatedLineNumber, LineLevel and LineTypeCode are the only settable members of this
        ''' view; every other field is ReadOnly.
        ''' </summary>
        Property RelatedLineNumber() As Integer
        Property LineLevel() As Integer
        Property LineTypeCode() As String

        ReadOnly Property ProductTypeCode() As ICode
        ReadOnly Property ProductTypeCodeString() As String

#End Region

#Region " CSLA OBJECTS "

        ''' <summary>
        ''' These return related objects, the web product view and the meeting product, and neither
        ''' can be replaced through this interface.
        ''' </summary>
        ReadOnly Property CalmedorWebProductView() As ICalmedorWebProductView
        ReadOnly Property MeetingProduct() As IMeetingProduct

#End Region


        ReadOnly Property MeetingLocationName() As String
        ReadOnly Property IsWebEnabled() As Boolean
        ReadOnly Property WebLongDescription() As String
        ReadOnly Property WebShortDescription() As String
        ReadOnly Property Product() As IProduct

    End Interface

#End Region

#Region " ICalmedorWebCurrMeetingRegistrationsViewList Interface "

    Public Interface ICalmedorWebCurrMeetingRegistrationsViewList
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ICalmedorWebCurrMeetingRegistrationsView

        Overloads Function CreateNew() As ICalmedorWebCurrMeetingRegistrationsView

        Overloads Function AddNew() As ICalmedorWebCurrMeetingRegistrationsView

        Overloads Function Add(ByVal Item As ICalmedorWebCurrMeetingRegistrationsView) As Integer

        Overloads Sub Remove(ByVal Item As ICalmedorWebCurrMeetingRegistrationsView)

        Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)

        ''' <summary>
        ''' The result is typed as this same list interface, so a caller can index it or call its
        ''' members just like the list it came from.
        ''' </summary>
        Function GetSubProductsForAMeeting(ByVal ShipMasterCustomerId As String, ByVal ShipSubCustomerId As Integer, _
        ByVal ProductCode As String, ByVal ParentProduct As String, ByVal OrderNumber As String, ByVal OrderLineNumber As Integer) _
        As ICalmedorWebCurrMeetingRegistrationsViewList

    End Interface

#End Region

End Namespace
