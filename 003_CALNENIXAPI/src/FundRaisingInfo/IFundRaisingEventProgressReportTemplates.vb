' Declares the typed collection of progress report templates over IBusinessObjectCollection.
' Overloads on each member hides a base member only when the name and parameter list match, so
' other base overloads stay reachable.
Imports CALNENIX.API.Core
Imports System.Data.SqlClient


Namespace FundRaisingInfo

    Public Interface IFundRaisingEventProgressReportTemplates
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventProgressReportTemplate

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventProgressReportTemplate

        Overloads Function AddNew() As IFundRaisingEventProgressReportTemplate

        Overloads Function Add(ByVal Item As IFundRaisingEventProgressReportTemplate) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventProgressReportTemplate)

        Overloads Sub Fill(ByVal FundRaisingEventProgressReportTemplateId As Long)

#End Region 'Methods

    End Interface

End Namespace
