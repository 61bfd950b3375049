' Defines a shipping GL account setting for one organization, unit, company, subsystem and
' ship-via code, effective over a date range, and the collection that holds such settings. Each
' setting names a deferred shipping account, a shipping revenue account and a packing slip
' grouping code. Coded values come as an ICode with a String twin. Both accounts also have
' read-only IGLAccountMaster getters.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Imports CALNENIX.API.CreditCardInfo

Namespace GeneralLedgerInfo

    Public Interface IGLShippingAccount
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        Property ShipViaCode() As ICode

        Property ShipViaCodeString() As String

        ''' <summary>
        ''' EffectiveBeginDate is one of Fill's six keys, but EffectiveEndDate is not.
        ''' </summary>
        Property EffectiveBeginDate() As Date

        Property EffectiveEndDate() As Date

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        Property CompanyNumber() As ICode

        Property CompanyNumberString() As String

        Property DeferredShippingAccount() As ICode

        Property DeferredShippingAccountString() As String

        Property ShippingRevenueAccount() As ICode

        Property ShippingRevenueAccountString() As String

        ''' <summary>
        ''' These getters end in a lowercase info, unlike the Info suffix used on the other account
        ''' getters in these interfaces.
        ''' </summary>
        ReadOnly Property DeferredShippingAccountinfo() As IGLAccountMaster

        ReadOnly Property ShippingRevenueAccountinfo() As IGLAccountMaster

        Property Subsystem() As ICode

        Property SubsystemString() As String

        ''' <summary>
        ''' PackingSlipGroupByCode has no IGLAccountMaster getter, since it is not an account.
        ''' </summary>
        Property PackingSlipGroupByCode() As ICode

        Property PackingSlipGroupByCodeString() As String

    End Interface

    Public Interface IGLShippingAccounts
        Inherits CALNENIX.API.Core.IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLShippingAccount

        Function CreateNew() As IGLShippingAccount

        Function AddNew() As IGLShippingAccount

        Function Add(ByVal Item As IGLShippingAccount) As Integer

        Sub Remove(ByVal Item As IGLShippingAccount)

        ''' <summary>
        ''' Fill takes six keys in this order: organization, unit, company number, subsystem and
        ''' ship-via code as Strings, then EffectiveBeginDate as a Date.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CompanyNumber As String, ByVal Subsystem As String, ByVal ShipViaCode As String, ByVal EffectiveBeginDate As Date)
    End Interface

End Namespace
