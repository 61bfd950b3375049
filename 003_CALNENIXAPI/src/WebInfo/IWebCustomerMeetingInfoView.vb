' Declares a view of one meeting order line for a customer: order number and line, product
' identifiers, line status, meeting start, cycle end and last registration dates, and the ship-to
' customer key. All members are get-only except CurrencyCode and SubProductExists.
Imports System

Namespace WebInfo

    Public Interface IWebCustomerMeetingInfoView
        Inherits Core.IBusinessObject
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property OrderNumber() As String
        ReadOnly Property OrderLineNumber() As Decimal
        ReadOnly Property OrderDate() As Date
        ReadOnly Property ProductId() As Long
        ReadOnly Property ParentProduct() As String
        ReadOnly Property ProductCode() As String
        ReadOnly Property Meetingdesc() As String
        ReadOnly Property LineStatusCode() As Core.ICode
        ReadOnly Property LineStatusCodeString() As String
        ''' <summary>
        ''' Meetingstartdate keeps its lower-case spelling. VB names are case-insensitive, so
        ''' MeetingStartDate resolves to this member too.
        ''' </summary>
        ReadOnly Property Meetingstartdate() As Date
        ReadOnly Property CycleEndDate() As Date
        ReadOnly Property ShipMasterCustomerId() As String
        ReadOnly Property ShipSubCustomerId() As Integer
        Property CurrencyCode() As String
        ReadOnly Property MeetingLastRegistrationDate() As Date
        ReadOnly Property IsWebEnabled() As Boolean
        Property SubProductExists() As Boolean
    End Interface

End Namespace
