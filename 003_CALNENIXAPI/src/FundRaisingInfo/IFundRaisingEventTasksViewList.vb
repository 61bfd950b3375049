' Declares the typed collection of task summary rows. Fill takes event, sub-event and task ids as
' three Longs, matching the EventId, SubEventId and TaskId of each row.
Imports CALNENIX.API.Core
Imports System.Data.SqlClient

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventTasksViewList
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventTasksView

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventTasksView

        Overloads Function AddNew() As IFundRaisingEventTasksView

        Overloads Function Add(ByVal Item As IFundRaisingEventTasksView) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventTasksView)

        Overloads Sub Fill(ByVal EventId As Long, ByVal SubEventId As Long, ByVal TaskId As Long)

#End Region 'Methods

    End Interface

End Namespace
