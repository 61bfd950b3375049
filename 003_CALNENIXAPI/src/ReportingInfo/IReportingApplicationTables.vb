' Typed collection of IReportingApplicationTable items.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingApplicationTables
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    ''' <summary>
    ''' Default lets tables(i) stand for tables.Item(i).
    ''' </summary>
    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingApplicationTable
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingApplicationTable
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingApplicationTable
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingApplicationTable) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingApplicationTable)
    ''' <summary>
    ''' Fill takes Application and TableName, the item's two String properties of those names, and
    ''' SeqNumber is not among its arguments.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal TableName As String)

End Interface
End Namespace
