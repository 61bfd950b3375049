' Declares the typed collection of primary search group views, with element-typed Item, creation,
' Add and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPrimarySearchGroupViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerPrimarySearchGroupView


        Function CreateNew() As ICustomerPrimarySearchGroupView
        Function AddNew() As ICustomerPrimarySearchGroupView
        Function Add( ByVal Item As ICustomerPrimarySearchGroupView ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerPrimarySearchGroupView )

        ''' <summary>
        ''' Fill is keyed by the customer alone and takes no search group or address id.
        ''' </summary>
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)

    End Interface

End Namespace
