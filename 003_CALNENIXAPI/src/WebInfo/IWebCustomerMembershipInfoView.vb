' Declares a view of a customer's membership order line. It joins contact and address data with
' the order number and line, fulfil status, and the initial, cycle and grace dates. Every member
' is get-only except CountryCode and CountryCodeString. The companion list's Fill selects by order
' number and line rather than by customer key.
Imports System

Namespace WebInfo

    Public Interface IWebCustomerMembershipInfoView
        Inherits Core.IBusinessObject
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property LabelName() As String
        ReadOnly Property SearchName() As String
        ReadOnly Property PrimaryPhone() As String
        ReadOnly Property PrimaryFax() As String
        ReadOnly Property PrimaryEmailAddress() As String
        ReadOnly Property PublishPrimaryEmailFlag() As Boolean
        ReadOnly Property AllowEmailFlag() As Boolean
        ReadOnly Property CompanyName() As String
        ReadOnly Property Address1() As String
        ReadOnly Property Address2() As String
        ReadOnly Property Address3() As String
        ReadOnly Property Address4() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property PostalCode() As String
        ReadOnly Property FormattedAddress() As String
        ReadOnly Property OrderDate() As Date
        ReadOnly Property OrderNumber() As String
        ''' <summary>
        ''' OrderLineNumber is Decimal here as on the meeting and subscription views, so one value
        ''' type serves all three.
        ''' </summary>
        ReadOnly Property OrderLineNumber() As Decimal
        ReadOnly Property FulfillStatusCode() As Core.ICode
        ReadOnly Property FulfillStatusCodeString() As String
        ReadOnly Property InitialBeginDate() As Date
        ReadOnly Property CycleBeginDate() As Date
        ReadOnly Property CycleEndDate() As Date
        ReadOnly Property GraceDate() As Date
        ReadOnly Property ShortName() As String
        ReadOnly Property ProductId() As Long
        ReadOnly Property Level1() As String
        ''' <summary>
        ''' CountryCode and CountryCodeString are both writable and set independently, so a caller
        ''' changing one does not change the other through this interface.
        ''' </summary>
        Property CountryCode() As Core.ICode
        Property CountryCodeString() As String
    End Interface

End Namespace
