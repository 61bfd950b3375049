' Typed collection of ICustomerHousehold. Item shadows the base indexer so that it returns the
' household type. Fill takes a String, the same type as the household's CustomerHouseholdId.
Namespace CustomerInfo
    Public Interface ICustomerHouseholds
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region "Properties"

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerHousehold

#End Region

#Region "Methods"

        Overloads Function CreateNew() As ICustomerHousehold
        Overloads Function AddNew() As ICustomerHousehold
        Function Add(ByVal Item As ICustomerHousehold) As Integer
        Overloads Sub Remove(ByVal Item As ICustomerHousehold)

        Overloads Sub Fill(ByVal CustomerHouseholdId As String)

#End Region

    End Interface
End Namespace
