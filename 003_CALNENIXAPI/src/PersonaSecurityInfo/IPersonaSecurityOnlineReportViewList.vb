Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the ONLINE_REPORT table.
''' </summary>
Public Interface IPersonaSecurityOnlineReportViewList
    Inherits Core.IBusinessObjectCollection

    ''' <summary>
    ''' Default property, so callers can write list(i) instead of list.Item(i).
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityOnlineReportView


    Function CreateNew() As IPersonaSecurityOnlineReportView

    Function AddNew() As IPersonaSecurityOnlineReportView

    ''' <summary>
    ''' Typed overloads of the inherited Add and Remove, fixed to the view row.
    ''' </summary>
    Overloads Function Add(ByVal Item As IPersonaSecurityOnlineReportView) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityOnlineReportView)

    Overloads Sub Fill(ByVal ReportId As String)
End Interface
End Namespace
