' Declares food service detail lines for facility orders and their collection. Like the facility
' order detail interfaces, Fill takes an OrderNumber and an OrderLineNumber. Apart from the audit
' fields and ConcurrencyId, every member has a setter.
Imports CALNENIX.API.Core

Namespace FacilityInfo

    Public Interface IFacilityOrderDetailFoods
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFacilityOrderDetailFood
        Function CreateNew() As IFacilityOrderDetailFood
        Overloads Function AddNew() As IFacilityOrderDetailFood
        Overloads Function Add(ByVal Item As IFacilityOrderDetailFood) As Integer
        Overloads Sub Remove(ByVal Item As IFacilityOrderDetailFood)

        Overloads Sub Fill(ByVal OrderNumber As String, _
                           ByVal OrderLineNumber As Integer)

    End Interface

    Public Interface IFacilityOrderDetailFood
        Inherits IBusinessObject

        Property OrderNumber() As String
        Property OrderLineNumber() As Integer

        Property SetupDate() As Date
        Property TearDownDate() As Date
        ''' <summary>
        ''' The vendor is identified by a String master id paired with an Integer sub id, the same
        ''' shape used for facility customers elsewhere in this namespace.
        ''' </summary>
        Property VendorMasterCustomer() As String
        Property VendorSubCustomer() As Integer
        Property ServiceForNumber() As Integer

        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

    End Interface

End Namespace
