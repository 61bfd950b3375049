' Read-only view contract for one membership product row in a segment listing. Each row carries
' customer contact and address, the order line that holds the product, its fulfilment status code
' and cycle dates, and the segment rule fields. Rows are obtained through
' IWebSegProductMembershipInfoViewList.Fill(Rank). Four members are settable: CustomerID,
' CountryCode with its string twin, and Rank.
Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines interface for a business object read-only.
' </summary>
Public Interface IWebSegProductMembershipInfoView
    Inherits IBusinessObject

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
    ''' OrderLineNumber is Decimal here but Integer on IWebShoppingCartItem, so moving a line number
    ''' between the two contracts needs a conversion.
    ''' </summary>
    ReadOnly Property OrderLineNumber() As Decimal
    ReadOnly Property FulfillStatusCode() As ICode
    ReadOnly Property FulfillStatusCodeString() As String
    ''' <summary>
    ''' InitialBeginDate, CycleBeginDate, CycleEndDate and GraceDate are Date, a value type, so they
    ''' can never be Nothing, and a missing date has to be represented by some Date value.
    ''' </summary>
    ReadOnly Property InitialBeginDate() As Date
    ReadOnly Property CycleBeginDate() As Date
    ReadOnly Property CycleEndDate() As Date
    ReadOnly Property GraceDate() As Date
    ReadOnly Property ShortName() As String
    ReadOnly Property ProductId() As Long
    ReadOnly Property Level1() As String
    ReadOnly Property SegmentRuleCode() As String
    ReadOnly Property SegmentQualifier1() As String
    ReadOnly Property SegmentQualifier2() As String
    ReadOnly Property SegmentDescription() As String
    Property CustomerID() As String
    ''' <summary>
    ''' CountryCode and CountryCodeString are two forms of one code, and both are settable.
    ''' </summary>
    Property CountryCode() As ICode
    Property CountryCodeString() As String
    Property Rank() As String
End Interface
End Namespace
