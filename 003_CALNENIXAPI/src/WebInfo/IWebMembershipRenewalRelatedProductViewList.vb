' Typed collection of IWebMembershipRenewalRelatedProductView entries on
' IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo


Public Interface IWebMembershipRenewalRelatedProductViewList
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebMembershipRenewalRelatedProductView
    Function CreateNew() As IWebMembershipRenewalRelatedProductView
    Function AddNew() As IWebMembershipRenewalRelatedProductView
    Function Add(ByVal Item As IWebMembershipRenewalRelatedProductView) As Integer
    Sub Remove(ByVal Item As IWebMembershipRenewalRelatedProductView)
    ''' <summary>
    ''' Shadows any inherited Fill; loading takes the related product id first and the product id
    ''' second, both Long, mirroring RelatedProductId and ProductId on the view.
    ''' </summary>
    Shadows Sub Fill(ByVal RelatedProductId As Long, ByVal ProductId As Long)
#End Region

End Interface

End Namespace
