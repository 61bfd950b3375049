' Typed list of the read-only IReportingApplicationBoSecurityView, with typed Item, create, add
' and remove members but no Fill, unlike the sibling lists.
Namespace ReportingInfo
''' <summary>
''' Interface for the Reporting Application Business Object list.
''' </summary>
Public Interface IReportingApplicationBoSecurityViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IReportingApplicationBoSecurityView

    Function CreateNew() As IReportingApplicationBoSecurityView

    Function AddNew() As IReportingApplicationBoSecurityView

    Function Add(ByVal Item As IReportingApplicationBoSecurityView) As Integer

    ''' <summary>
    ''' Shadows hides the inherited Remove for callers typed as this interface.
    ''' </summary>
    Shadows Sub Remove(ByVal Item As IReportingApplicationBoSecurityView)

End Interface
End Namespace
