' Declares the typed collection of registrant summary rows over IBusinessObjectCollection. Fill
' takes a registrant id as a Long, and the default Item property lets callers index rows as
' list(i).
Imports CALNENIX.API.Core
Imports System.Data.SqlClient

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventRegistrantsViewList
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventRegistrantsView

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventRegistrantsView
        Overloads Function AddNew() As IFundRaisingEventRegistrantsView
        Overloads Function Add(ByVal Item As IFundRaisingEventRegistrantsView) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingEventRegistrantsView)
        Overloads Sub Fill(ByVal FundRaisingEventRegistrantId As Long)

#End Region 'Methods

    End Interface

End Namespace
