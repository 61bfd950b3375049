' Typed collection of IOrderShippingSchedule, the type that
' IOrderShippingMaster.SimpleDetailsBySchedule returns.
Imports CALNENIX.API.Core
Imports CALNENIX.Shared
Namespace OrderInfo
    Public Interface IOrderShippingSchedules
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderShippingSchedule
        Function CreateNew() As IOrderShippingSchedule
        Function AddNew() As IOrderShippingSchedule
        Function Add(ByVal Item As IOrderShippingSchedule) As Integer
        Sub Remove(ByVal Item As IOrderShippingSchedule)
        ''' <summary>
        ''' Fill takes six values: four Strings, the Date EffectiveBeginDate and the Decimal
        ''' LowLimit.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, _
                    ByVal OrganizationUnitId As String, _
                    ByVal ShipViaCode As String, _
                    ByVal CountryCode As String, _
                    ByVal EffectiveBeginDate As Date, _
                    ByVal LowLimit As Decimal)
        ''' <summary>
        ''' CreateNewDetail takes the ship-via code, country and a ScheduleByWeight Boolean and
        ''' returns a single IOrderShippingSchedule, unlike CreateNew, which takes nothing.
        ''' </summary>
        Function CreateNewDetail(ByVal ShipViaCode As String, _
                        ByVal CountryCode As String, ByVal ScheduleByWeight As Boolean) As IOrderShippingSchedule
    End Interface
End Namespace
