' Typed collection of IReportingApplicationFile items with the usual index, create, add and remove
' members.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingApplicationFiles
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IReportingApplicationFile
    Function CreateNew() As IReportingApplicationFile
    Function AddNew() As IReportingApplicationFile
    Function Add(ByVal Item As IReportingApplicationFile) As Integer
    Sub Remove(ByVal Item As IReportingApplicationFile)
    ''' <summary>
    ''' Fill takes the application as a String and the file sequence as an Integer.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal FileSeq As Integer)

End Interface
End Namespace
