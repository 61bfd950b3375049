' Declares the typed collection of customer primary info views, with element-typed Item, creation,
' Add and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPrimaryInfoViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerPrimaryInfoView

        Function CreateNew() As ICustomerPrimaryInfoView
        Function AddNew() As ICustomerPrimaryInfoView
        Function Add(ByVal Item As ICustomerPrimaryInfoView) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerPrimaryInfoView)

        ''' <summary>
        ''' Fill takes MasterCustomerId, SubCustomerId and a Long CustomerAddressId, the same types
        ''' the view exposes.
        ''' </summary>
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CustomerAddressId As Long)

    End Interface

End Namespace
