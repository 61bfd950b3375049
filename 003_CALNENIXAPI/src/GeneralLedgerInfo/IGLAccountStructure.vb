' Defines how a GL account number is divided into numbered segments, and the collection of those
' segments. Each segment has a start position, a length, a description and a segment type. A
' structure lists its values through Details and exposes two mask strings, one read-only and one
' settable. It can be flagged as the company segment, and the collection offers a call that resets
' that flag on the other structures.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Imports CALNENIX.API.ApplicationInfo
Namespace GeneralLedgerInfo

    Public Interface IGLAccountStructure
        Inherits IBusinessObject


        Property OrganizationId() As String

        Property SegmentNumber() As Long

        Property SegmentStartPosition() As Long

        Property SegmentLength() As Long

        Property SegmentDescription() As String

        Property GLSegmentTypeCode() As ICode

        Property GLSegmentTypeCodeString() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property Details() As IGLAccountDetails

        ReadOnly Property OrganizationInfo() As IApplicationOrganization


        ''' <summary>
        ''' GLAccountMaskByLine is read-only, while GLAccountMask below it is settable. Both are
        ''' plain Strings.
        ''' </summary>
        ReadOnly Property GLAccountMaskByLine() As String

        Property GLAccountMask() As String


        Property CompanySegmentFlag() As Boolean

    End Interface

    Public Interface IGLAccountStructures
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLAccountStructure

        Function CreateNew() As IGLAccountStructure

        Function AddNew() As IGLAccountStructure

        Function Add(ByVal Item As IGLAccountStructure) As Integer

        Sub Remove(ByVal Item As IGLAccountStructure)

        Sub Fill(ByVal OrganizationId As String, ByVal SegmentNumber As Long)

        ''' <summary>
        ''' Takes a single IGLAccountStructure as its reference point. The flag it resets is the
        ''' CompanySegmentFlag declared on each structure.
        ''' </summary>
        Sub ResetCompanySegmentFlagOnOtherAccountStructures(ByVal oAccStructure As IGLAccountStructure)
    End Interface

End Namespace
