' Declares the typed collection of ICustomerProduct records, with element-typed Item, creation,
' Add and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerProducts
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerProduct

        Function CreateNew() As ICustomerProduct
        Function AddNew() As ICustomerProduct
        Function Add( ByVal Item As ICustomerProduct ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerProduct )

        ''' <summary>
        ''' This Overloads Fill is keyed by the Long CustomerProductId.
        ''' </summary>
        Overloads Sub Fill(ByVal CustomerProductId As Long)

    End Interface

End Namespace
