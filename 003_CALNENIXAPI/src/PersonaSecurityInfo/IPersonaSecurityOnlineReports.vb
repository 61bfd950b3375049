Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the ONLINE_REPORT table.
''' </summary>
Public Interface IPersonaSecurityOnlineReports
    Inherits Core.IBusinessObjectCollection


    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityOnlineReport


    Function CreateNew() As IPersonaSecurityOnlineReport

    Function AddNew() As IPersonaSecurityOnlineReport

    Overloads Function Add(ByVal Item As IPersonaSecurityOnlineReport) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityOnlineReport)


    ''' <summary>
    ''' Fill filters by report id and application together, while the view list's Fill takes the
    ''' report id alone.
    ''' </summary>
    Overloads Sub Fill(ByVal ReportId As String, ByVal Application As String)


End Interface
End Namespace
