' Declares the typed collection of event tasks over IBusinessObjectCollection. Add returns an
' Integer, Fill takes a Long task id, and Remove works on the task object itself.
Imports CALNENIX.API.Core
Imports System.Data.SqlClient

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventTasks
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventTask

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventTask

        Overloads Function AddNew() As IFundRaisingEventTask

        Overloads Function Add(ByVal Item As IFundRaisingEventTask) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventTask)

        Overloads Sub Fill(ByVal FundRaisingEventTaskId As Long)

#End Region 'Methods

    End Interface

End Namespace
