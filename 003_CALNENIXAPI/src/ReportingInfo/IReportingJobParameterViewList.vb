' Typed collection of IReportingJobParameterView items, the type returned by
' IReportingJob.SortedParameters.
Imports CALNENIX.API.PersonaDataInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.PersonaSecurityInfo
Imports CALNENIX.API.ReportingInfo
Imports Microsoft.VisualBasic

Namespace ReportingInfo

Public Interface IReportingJobParameterViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Default Itemn Property "
    ''' <summary>
    ''' Default lets views(i) stand for views.Item(i), and Overloads hides only a same-signature
    ''' inherited Item rather than every inherited Item.
    ''' </summary>
    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingJobParameterView
#End Region

#Region " Public Functions "

    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingJobParameterView
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingJobParameterView
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJobParameterView) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJobParameterView)
    ''' <summary>
    ''' Fill's three arguments match the view's ReportingJobId, DisplayOrder and ParameterName
    ''' properties, in that order.
    ''' </summary>
    Sub Fill(ByVal ReportingJobId As Long, ByVal DisplayOrder As Integer, ByVal ParameterName As String)

#End Region
End Interface
End Namespace
