' Declares the collection of prospect appeal views with an Integer-indexed ItemById and CreateNew,
' AddNew, Add and Remove members. Its Fill takes organization, unit, appeal activity id, and the
' prospect's master and sub ids, in that order.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
  Public Interface IFundRaisingProspectsAppealViewList
    Inherits IBusinessObjectCollection


    Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingProspectsAppealView
    Function CreateNew() As IFundRaisingProspectsAppealView
    Function AddNew() As IFundRaisingProspectsAppealView
    Overloads Function Add(Item As IFundRaisingProspectsAppealView) As Integer
    Overloads Sub Remove(Item As IFundRaisingProspectsAppealView)

    Sub Fill(
     OrganizationId As String,
     OrganizationUnitId As String,
     AppealActivityId As Long,
     MasterCustomerId As String, SubCustomerId As Integer
)


  End Interface
End Namespace
