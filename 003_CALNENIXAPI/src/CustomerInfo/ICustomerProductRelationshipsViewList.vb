' Declares the typed collection of customer product relationship views, with element-typed Item,
' creation, Add and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerProductRelationshipsViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerProductRelationshipsView

        Function CreateNew() As ICustomerProductRelationshipsView
        Function AddNew() As ICustomerProductRelationshipsView
        Function Add( ByVal Item As ICustomerProductRelationshipsView ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerProductRelationshipsView )

        ''' <summary>
        ''' Fill takes the relation code as a String, which matches CusrelationCodeString rather
        ''' than the ICode property.
        ''' </summary>
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal ProductId As Long, ByVal CusrelationCode As String)

    End Interface

End Namespace
