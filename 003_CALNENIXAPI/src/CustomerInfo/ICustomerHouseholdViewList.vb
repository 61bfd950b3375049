' Typed collection of ICustomerHouseholdView rows. Item shadows the base indexer so that it
' returns the row type. Fill takes a String master id and an Integer sub id, the same types as the
' row.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerHouseholdViewList
        Inherits IBusinessObjectCollection

#Region "Properties"

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerHouseholdView

#End Region

#Region "Methods"

        Overloads Function CreateNew() As ICustomerHouseholdView
        Overloads Function AddNew() As ICustomerHouseholdView
        Function Add(ByVal Item As ICustomerHouseholdView) As Integer
        Overloads Sub Remove(ByVal Item As ICustomerHouseholdView)

        Overloads Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)

#End Region

    End Interface
End Namespace
