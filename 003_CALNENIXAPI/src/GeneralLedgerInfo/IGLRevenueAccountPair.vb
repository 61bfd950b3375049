' Defines a pairing of a revenue account with a deferred account, each with its own company
' account, under an organization, organization unit and subsystem. It also defines the collection
' that holds such pairings. Each pairing carries a system-default flag and an active flag, and
' both flags are settable.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb

Namespace GeneralLedgerInfo

    Public Interface IGLRevenueAccountPair
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' All four accounts, as well as Subsystem, are offered as an ICode with a String twin.
        ''' </summary>
        Property DeferredAccount() As ICode

        Property DeferredAccountString() As String

        Property DeferredCompanyAccount() As ICode

        Property DeferredCompanyAccountString() As String

        Property RevenueAccount() As ICode

        Property RevenueAccountString() As String

        Property RevenueCompanyAccount() As ICode

        Property RevenueCompanyAccountString() As String

        Property Subsystem() As ICode

        Property SubsystemString() As String

        ''' <summary>
        ''' Only the revenue and deferred accounts have read-only IGLAccountMaster getters. The two
        ''' company accounts are offered only as ICode and String.
        ''' </summary>
        ReadOnly Property RevenueAccountInfo() As IGLAccountMaster

        ReadOnly Property DeferredAccountInfo() As IGLAccountMaster

        Property SystemDefaultFlag() As Boolean
        Property ActiveFlag() As Boolean
    End Interface

    Public Interface IGLRevenueAccountPairs
        Inherits CALNENIX.API.Core.IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLRevenueAccountPair

        Function CreateNew() As IGLRevenueAccountPair

        Function AddNew() As IGLRevenueAccountPair

        Function Add(ByVal Item As IGLRevenueAccountPair) As Integer

        Sub Remove(ByVal Item As IGLRevenueAccountPair)

        ''' <summary>
        ''' Fill's five String keys follow the same shape as IGLARAccountPairs.Fill, with
        ''' RevenueAccount and DeferredAccount in the account positions.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Subsystem As String, ByVal RevenueAccount As String, ByVal DeferredAccount As String)

    End Interface

End Namespace
