' Defines the default GL accounts for products within one organization, organization unit and
' subsystem, and the collection that holds them. It covers thirteen accounts. Each account is
' offered as a settable ICode, a settable String twin and a read-only IGLAccountMaster. The
' collection's Fill takes the same three scope keys and no account.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Namespace GeneralLedgerInfo

    Public Interface IGLProductAccountDefault
        Inherits CALNENIX.API.Core.IBusinessObject


        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Subsystem is the third scope key after OrganizationId and OrganizationUnitId, and Fill
        ''' takes it as a String.
        ''' </summary>
        Property Subsystem() As ICode

        Property SubsystemString() As String

        ''' <summary>
        ''' Each account from here down to TradeForServicesAccountString follows the same pattern:
        ''' an ICode property followed by a String property with the same name plus a String suffix.
        ''' </summary>
        Property CancellationAccount() As ICode

        Property CancellationAccountString() As String

        Property DeferredDiscountAccount() As ICode

        Property DeferredDiscountAccountString() As String

        Property DeferredShippingAccount() As ICode

        Property DeferredShippingAccountString() As String

        Property DiscountAccount() As ICode

        Property DiscountAccountString() As String

        Property FundRaisingAssetAccount() As ICode

        Property FundRaisingAssetAccountString() As String

        Property InKindExpenseAccount() As ICode

        Property InKindExpenseAccountString() As String

        Property SpaceCreditAccount() As ICode

        Property SpaceCreditAccountString() As String

        Property AgencyDeferredDiscAccount() As ICode

        Property AgencyDeferredDiscAccountString() As String

        Property AgencyDiscAccount() As ICode

        Property AgencyDiscAccountString() As String

        Property ARAccount() As ICode

        Property ARAccountString() As String

        Property PPLAccount() As ICode

        Property PPLAccountString() As String

        Property WriteoffAccount() As ICode

        Property WriteoffAccountString() As String

        Property TradeForServicesAccount() As ICode

        Property TradeForServicesAccountString() As String

        ''' <summary>
        ''' Several of these getters differ in name from their account properties, so search for
        ''' both names when renaming. The pairs are ArAccountInfo for ARAccount, PplAccountInfo for
        ''' PPLAccount, WriteoffAcountInfo for WriteoffAccount, FndAssetAccountInfo for
        ''' FundRaisingAssetAccount and AgencydeferredDiscAccountInfo for AgencyDeferredDiscAccount.
        ''' </summary>
        ReadOnly Property ArAccountInfo() As IGLAccountMaster

        ReadOnly Property PplAccountInfo() As IGLAccountMaster

        ReadOnly Property WriteoffAcountInfo() As IGLAccountMaster

        ReadOnly Property CancellationAccountInfo() As IGLAccountMaster

        ReadOnly Property DiscountAccountInfo() As IGLAccountMaster

        ReadOnly Property DeferredDiscountAccountInfo() As IGLAccountMaster

        ReadOnly Property AgencyDiscAccountInfo() As IGLAccountMaster

        ReadOnly Property AgencydeferredDiscAccountInfo() As IGLAccountMaster

        ReadOnly Property DeferredShippingAccountInfo() As IGLAccountMaster

        ReadOnly Property TradeForServicesAccountInfo() As IGLAccountMaster

        ReadOnly Property SpaceCreditAccountInfo() As IGLAccountMaster

        ReadOnly Property FndAssetAccountInfo() As IGLAccountMaster

        ReadOnly Property InKindExpenseAccountInfo() As IGLAccountMaster

    End Interface

    Public Interface IGLProductAccountDefaults
        Inherits CALNENIX.API.Core.IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLProductAccountDefault

        Function CreateNew() As IGLProductAccountDefault

        Function AddNew() As IGLProductAccountDefault

        Function Add(ByVal Item As IGLProductAccountDefault) As Integer

        Sub Remove(ByVal Item As IGLProductAccountDefault)

        ''' <summary>
        ''' Fill takes only the three scope keys and no account, so a filled collection is chosen by
        ''' organization, unit and subsystem alone.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Subsystem As String)

    End Interface

End Namespace
