' Declares the typed collection of progress reports, with default positional Item access,
' CreateNew and AddNew factories, Add returning an Integer, Remove by reference and Fill by a Long
' id.
Imports CALNENIX.API.Core


Namespace FundRaisingInfo

    Public Interface IFundRaisingEventProgressReports

        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventProgressReport

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventProgressReport

        Overloads Function AddNew() As IFundRaisingEventProgressReport

        Overloads Function Add(ByVal Item As IFundRaisingEventProgressReport) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventProgressReport)

        Overloads Sub Fill(ByVal FundRaisingEventProgressReportId As Long)

#End Region 'Methods

    End Interface

End Namespace
