' Declares the typed collection of task activities over IBusinessObjectCollection, with
' Integer-position default access, creation, add, remove by reference, and Fill by a Long task
' activity id.
Imports CALNENIX.API.Core


Namespace FundRaisingInfo

    Public Interface IFundRaisingEventTaskActivities
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventTaskActivity

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventTaskActivity

        Overloads Function AddNew() As IFundRaisingEventTaskActivity

        Overloads Function Add(ByVal Item As IFundRaisingEventTaskActivity) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventTaskActivity)

        Overloads Sub Fill(ByVal FundRaisingEventTaskActivityId As Long)

#End Region 'Methods

    End Interface

End Namespace
