' Typed collection contract for prospects, with Fill keyed by one String ProspectId.
Option Strict Off
Option Explicit On

Namespace MarketingInfo
    Public Interface IMarketingProspects
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingProspect
        Function CreateNew() As IMarketingProspect
        Function AddNew() As IMarketingProspect
        Function Add(ByVal Item As IMarketingProspect) As Integer
        Sub Remove(ByVal Item As IMarketingProspect)
        Sub Fill(ByVal ProspectId As String)
    End Interface
End Namespace
