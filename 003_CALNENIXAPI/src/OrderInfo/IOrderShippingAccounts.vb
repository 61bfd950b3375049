' Typed collection of IOrderShippingAccount, the type that IOrderShippingMaster.Accounts returns,
' indexed by Integer through the default Item.
Imports CALNENIX.API.Core
Imports CALNENIX.Shared
Namespace OrderInfo
    Public Interface IOrderShippingAccounts
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderShippingAccount
        Function CreateNew() As IOrderShippingAccount
        Function AddNew() As IOrderShippingAccount
        Function Add(ByVal Item As IOrderShippingAccount) As Integer
        Sub Remove(ByVal Item As IOrderShippingAccount)
        ''' <summary>
        ''' Fill takes five positional values named after the account's properties; four are Strings
        ''' and only EffectiveBeginDate is a Date. Swapping two String arguments still compiles, so
        ''' argument order matters.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, _
                    ByVal OrganizationUnitId As String, _
                    ByVal ShipViaCode As String, _
                    ByVal CountryCode As String, _
                    ByVal EffectiveBeginDate As Date)
    End Interface
End Namespace
