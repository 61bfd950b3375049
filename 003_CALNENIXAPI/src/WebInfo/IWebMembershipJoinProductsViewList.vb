' Declares the typed collection of membership join product views. Its Fill takes a single UniqueId
' Long, not a ProductId, so callers must hold that value before filling.
Imports CALNENIX.API.Core

Namespace WebInfo

    ''' <summary>
    ''' IWebMembershipJoinProductsViewList Interface 
    ''' <para>Offers:
    '''     Collection based CRUD methods 
    '''    </para>
    ''' </summary>
    Public Interface IWebMembershipJoinProductsViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebMembershipJoinProductsView
        Function CreateNew() As IWebMembershipJoinProductsView
        Function AddNew() As IWebMembershipJoinProductsView
        Function Add(ByVal Item As IWebMembershipJoinProductsView) As Integer
        Sub Remove(ByVal Item As IWebMembershipJoinProductsView)
        Sub Fill(ByVal UniqueId As Long)
    End Interface

End Namespace
