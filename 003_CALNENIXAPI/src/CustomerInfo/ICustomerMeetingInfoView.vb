' Declares a read-only view that joins an order line to a meeting product. It exposes the order
' and shipping keys, the product's short name and URL, start and end dates, facility city and
' state, time zone, location, web and e-commerce settings and the organization ids.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerMeetingInfoView
        Inherits IBusinessObject

        ' Properties
        ReadOnly Property OrderNumber() As String
        ReadOnly Property OrderLineNumber() As Decimal
        ReadOnly Property ProductId() As Long
        ReadOnly Property ShipMasterCustomerId() As String
        ReadOnly Property ShipSubCustomerId() As Integer
        ReadOnly Property ShortName() As String
        ReadOnly Property ProductUrl() As String
        ReadOnly Property StartDate() As Date
        ReadOnly Property FacilityState() As String
        ReadOnly Property FacilityCity() As String
        ReadOnly Property TimeZoneCode() As ICode
        ReadOnly Property TimeZoneCodeString() As String
        ReadOnly Property Location() As String
        ''' <summary>
        ''' EndDate is the only writable property in this view.
        ''' </summary>
        Property EndDate() As Date
        ReadOnly Property WebEnabledFlag() As Boolean
        ReadOnly Property EcommerceEndDate() As Date
        ReadOnly Property OrgID() As String
        ReadOnly Property OrgUnitID() As String

    End Interface
End Namespace
