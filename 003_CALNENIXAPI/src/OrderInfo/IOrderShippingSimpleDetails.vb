' Typed collection of IOrderShippingSimpleDetail, the type returned by the SimpleDetails
' properties on IOrderShippingMaster. It is indexed by Integer through the default Item.
Imports CALNENIX.API.Core
Imports CALNENIX.Shared
Namespace OrderInfo
    Public Interface IOrderShippingSimpleDetails
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderShippingSimpleDetail
        Function CreateNew() As IOrderShippingSimpleDetail
        Function AddNew() As IOrderShippingSimpleDetail
        Function Add(ByVal Item As IOrderShippingSimpleDetail) As Integer
        Sub Remove(ByVal Item As IOrderShippingSimpleDetail)
        ''' <summary>
        ''' Fill takes five Strings and then a Date, in the order organization, unit, ship-via code,
        ''' country, calculation code, begin date; a swapped String still compiles.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, _
                    ByVal OrganizationUnitId As String, _
                    ByVal ShipViaCode As String, _
                    ByVal CountryCode As String, _
                    ByVal ShippingCalculationCode As String, _
                    ByVal EffectiveBeginDate As Date)
        ''' <summary>
        ''' CreateNewDetail takes ship-via code, country and calculation code as Strings and returns
        ''' one IOrderShippingSimpleDetail.
        ''' </summary>
        Function CreateNewDetail(ByVal ShipViaCode As String, _
                        ByVal CountryCode As String, _
                        ByVal CalculationCode As String) As IOrderShippingSimpleDetail

    End Interface
End Namespace
