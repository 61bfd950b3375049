' Defines an intercompany account pairing, made of a debit and a credit GL account under a company
' number plus an external company number, and the collection that holds such pairings. Each
' account appears as an ICode, as a String and, read-only, as its IGLAccountMaster.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Namespace GeneralLedgerInfo
    Public Interface IGLIntercompanyAccount
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        Property CompanyNumber() As ICode

        Property CompanyNumberString() As String

        Property DebitAccount() As ICode

        Property DebitAccountString() As String

        Property CreditAccount() As ICode

        Property CreditAccountString() As String

        ReadOnly Property CreditAccountInfo() As IGLAccountMaster

        ReadOnly Property DebitAccountInfo() As IGLAccountMaster

        ''' <summary>
        ''' ExternalCompanyNumber is a plain String, while CompanyNumber uses the ICode-and-String
        ''' pair.
        ''' </summary>
        Property ExternalCompanyNumber() As String
    End Interface

    Public Interface IGLIntercompanyAccounts
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLIntercompanyAccount

        Function CreateNew() As IGLIntercompanyAccount

        Function AddNew() As IGLIntercompanyAccount

        Function Add(ByVal Item As IGLIntercompanyAccount) As Integer

        Sub Remove(ByVal Item As IGLIntercompanyAccount)

        ''' <summary>
        ''' Fill takes exactly three String keys that the item also carries: OrganizationId,
        ''' CompanyNumber and ExternalCompanyNumber.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal CompanyNumber As String, ByVal ExternalCompanyNumber As String)

    End Interface
End Namespace
