' Typed collection of IReportingApplication items with the usual index, create, add and remove
' members, plus a Fill that takes a single application String.
Imports CALNENIX.API.Core
Imports CALNENIX.API.PersonaSecurityInfo

Namespace ReportingInfo
Public Interface IReportingApplications
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IReportingApplication
    Function CreateNew() As IReportingApplication
    Function AddNew() As IReportingApplication
    Function Add(ByVal Item As IReportingApplication) As Integer
    Sub Remove(ByVal Item As IReportingApplication)
    Sub Fill(ByVal Application As String)

End Interface
End Namespace
