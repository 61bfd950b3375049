' Typed collection of IOrderShippingMaster, indexed by Integer through the default Item. Add
' returns an Integer.
Imports CALNENIX.API.Core
Imports CALNENIX.Shared
Namespace OrderInfo
    Public Interface IOrderShippingMasters
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderShippingMaster
        Function CreateNew() As IOrderShippingMaster
        Function AddNew() As IOrderShippingMaster
        Function Add(ByVal Item As IOrderShippingMaster) As Integer
        Sub Remove(ByVal Item As IOrderShippingMaster)
        ''' <summary>
        ''' Fill takes four Strings in the order organization, unit, ship-via code, country. Since
        ''' every argument is a String, a swapped pair still compiles.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, _
                    ByVal OrganizationUnitId As String, _
                    ByVal ShipViaCode As String, _
                    ByVal CountryCode As String)
    End Interface
End Namespace
