' Read-only view contract for a product row in a segment listing that is not a membership row.
' Compared with the membership view it adds JobTitle, but it has no order number, order line,
' fulfilment status or cycle dates. Rows are obtained through
' IWebSegProductOthersInfoViewList.Fill(Rank). CustomerId, CountryCode, CountryCodeString and Rank
' are the settable members.
Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines interface for a business object read-only.
' </summary>
Public Interface IWebSegProductOthersInfoView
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
    ReadOnly Property AllowEmailFlag() As Boolean
    ReadOnly Property PublishPrimaryEmailFlag() As Boolean
    ReadOnly Property CompanyName() As String
    ReadOnly Property JobTitle() As String
    ReadOnly Property Address1() As String
    ReadOnly Property Address2() As String
    ReadOnly Property Address3() As String
    ReadOnly Property Address4() As String
    ReadOnly Property City() As String
    ReadOnly Property State() As String
    ReadOnly Property PostalCode() As String
    ReadOnly Property FormattedAddress() As String
    ''' <summary>
    ''' OrderDate is the only order field on this view, so a row cannot be traced to a specific
    ''' order line through this contract.
    ''' </summary>
    ReadOnly Property OrderDate() As Date
    ReadOnly Property ShortName() As String
    ReadOnly Property SegmentRuleCode() As String
    ReadOnly Property SegmentQualifier1() As String
    ReadOnly Property SegmentQualifier2() As String
    ReadOnly Property SegmentDescription() As String
    Property CustomerId() As String
    Property CountryCode() As ICode
    Property CountryCodeString() As String
    ''' <summary>
    ''' Rank has a setter here, unlike on the employment view, where it is read-only.
    ''' </summary>
    Property Rank() As String
End Interface
End Namespace
