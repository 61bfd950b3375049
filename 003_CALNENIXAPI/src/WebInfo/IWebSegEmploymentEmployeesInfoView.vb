' Read-only view contract for one row of an employment segment listing. Each row combines a
' customer's contact and address fields, a relationship to a related customer and the segment rule
' fields that describe the segment. Rows are obtained through
' IWebSegEmploymentEmployeesInfoViewList, whose Fill takes a Rank string, and the same name
' appears here as the read-only Rank property. Only CustomerId and FullTimeFlag have setters;
' every other member is read-only.
Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Defines interface for a business object read-only.
' </summary>
Public Interface IWebSegEmploymentEmployeesInfoView
    Inherits IBusinessObject

    ''' <summary>
    ''' MasterCustomerId with SubCustomerId is the customer key pair, the same pair used by the
    ''' shopping cart, web user and bill-me contracts in this namespace.
    ''' </summary>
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
    ReadOnly Property CustomerRelationshipId() As Long
    ReadOnly Property RelationshipType() As String
    ''' <summary>
    ''' Coded values come in pairs, an ICode object and a string twin, so callers that need only the
    ''' code text can read the string member.
    ''' </summary>
    ReadOnly Property RelationshipCode() As ICode
    ReadOnly Property RelationshipCodeString() As String
    ReadOnly Property ReciprocalCode() As ICode
    ReadOnly Property ReciprocalCodeString() As String
    ReadOnly Property ReciprocalId() As Long
    ''' <summary>
    ''' RelatedMasterCustomerId and RelatedSubCustomerId form a second key pair for the other side
    ''' of the relationship identified by CustomerRelationshipId.
    ''' </summary>
    ReadOnly Property RelatedMasterCustomerId() As String
    ReadOnly Property RelatedSubCustomerId() As Integer
    ReadOnly Property BeginDate() As Date
    ReadOnly Property EndDate() As Date
    ReadOnly Property PrimaryEmployerFlag() As Boolean
    ReadOnly Property JobFunctionCode() As ICode
    ReadOnly Property JobFunctionCodeString() As String
    ReadOnly Property SupervisorName() As String
    ReadOnly Property Address1() As String
    ReadOnly Property Address2() As String
    ReadOnly Property Address3() As String
    ReadOnly Property Address4() As String
    ReadOnly Property City() As String
    ReadOnly Property State() As String
    ReadOnly Property PostalCode() As String
    ReadOnly Property FormattedAddress() As String
    ReadOnly Property CompanyName() As String
    ReadOnly Property JobTitle() As String
    ReadOnly Property SegmentRuleCode() As String
    ReadOnly Property SegmentQualifier1() As String
    ReadOnly Property SegmentQualifier2() As String
    ReadOnly Property SegmentDescription() As String
    ''' <summary>
    ''' CustomerId is a single settable string, separate from the read-only MasterCustomerId and
    ''' SubCustomerId pair.
    ''' </summary>
    Property CustomerId() As String
    Property FullTimeFlag() As Boolean
    ''' <summary>
    ''' Rank is read-only on this view, while both product segment views declare it with a setter.
    ''' </summary>
    ReadOnly Property Rank() As String
End Interface
End Namespace
