' Declares a second typed collection of task activities whose items are
' IFundRaisingEventTaskActvity, a type distinct from IFundRaisingEventTaskActivity. A reference
' typed as one is not accepted by the other's Add without a cast.
Imports CALNENIX.API.Core


Namespace FundRaisingInfo

    Public Interface IFundRaisingEventTaskActvities
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventTaskActvity

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventTaskActvity

        Overloads Function AddNew() As IFundRaisingEventTaskActvity

        Overloads Function Add(ByVal Item As IFundRaisingEventTaskActvity) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventTaskActvity)

        Overloads Sub Fill(ByVal FundRaisingEventTaskActivityId As Long)

#End Region 'Methods

    End Interface

End Namespace
