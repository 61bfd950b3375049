' Defines a GL account master record within an organization, together with its collection. An
' account carries a description, class and function codes, a company number and an active flag.
' Read-only properties lead to its organization and to its AR transaction details. Fill loads
' accounts by OrganizationId and Account.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Imports CALNENIX.API.ApplicationInfo
Namespace GeneralLedgerInfo

    Public Interface IGLAccountMaster
        Inherits IBusinessObject


        Property OrganizationId() As String

        Property Account() As String

        Property Description() As String

        Property AccountClassCode() As ICode

        Property AccountClassCodeString() As String

        Property ActiveFlag() As Boolean

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        Property AccountFunctionCode() As ICode

        Property AccountFunctionCodeString() As String

        ReadOnly Property OrganizationInfo() As IApplicationOrganization

        ReadOnly Property ARTransactionDetails() As IARTransactionDetails

        ''' <summary>
        ''' CompanyNumber follows the same ICode-and-String pairing used for the class and function
        ''' codes.
        ''' </summary>
        Property CompanyNumber() As ICode

        Property CompanyNumberString() As String

        ''' <summary>
        ''' This property is typed as String rather than Boolean, so callers must read its result as
        ''' text.
        ''' </summary>
        ReadOnly Property IsValidSegmentAccount() As String
    End Interface

    Public Interface IGLAccountMasters
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLAccountMaster

        Function CreateNew() As IGLAccountMaster

        Function AddNew() As IGLAccountMaster

        Function Add(ByVal Item As IGLAccountMaster) As Integer

        Sub Remove(ByVal Item As IGLAccountMaster)

        Sub Fill(ByVal OrganizationId As String, ByVal Account As String)

    End Interface

End Namespace
