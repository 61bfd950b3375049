' Declares one shipping income-account row, set by organization, unit, ship-via code, country and
' an effective date span, with a String IncomeAccount.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderShippingAccount
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ShipViaCode() As ICode
        Property ShipViaCodeString() As String
        ''' <summary>
        ''' Unlike ShipViaCode, CountryCode here is a plain String with no ICode counterpart, so
        ''' assignments pass raw code text.
        ''' </summary>
        Property CountryCode() As String
        Property EffectiveBeginDate() As Date
        Property EffectiveEndDate() As Date
        Property IncomeAccount() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

    End Interface
End Namespace
