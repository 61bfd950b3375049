' Typed collection contract for related-list links. Fill needs all four keys: the list code, the
' related list code, the organization and the organization unit.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingRelatedLists
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingRelatedList
        Function CreateNew() As IMarketingRelatedList
        Function AddNew() As IMarketingRelatedList
        Function Add(ByVal Item As IMarketingRelatedList) As Integer
        Sub Remove(ByVal Item As IMarketingRelatedList)
        Sub Fill(ByVal ListCode As String, ByVal RelatedListCode As String, ByVal OrganizationId As String, _
                 ByVal OrganizationUnitId As String)
    End Interface
End Namespace
