' Declares the collection of solicitors with an Integer-indexed ItemById and CreateNew, AddNew,
' Add and Remove members. Its Fill takes organization, unit, the solicitor's master and sub ids,
' and a begin date, matching members of IFundRaisingSolicitor.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

  Public Interface IFundRaisingSolicitors
    Inherits IBusinessObjectCollection

    Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingSolicitor
    Function CreateNew() As IFundRaisingSolicitor
    Function AddNew() As IFundRaisingSolicitor
    Overloads Function Add(Item As IFundRaisingSolicitor) As Integer
    Overloads Sub Remove(Item As IFundRaisingSolicitor)

    Sub Fill(
     OrganizationId As String,
     OrganizationUnitId As String,
     SolicitorMasterCustomer As String,
     SolicitorSubCustomer As Integer,
     BeginDate As Date
)

  End Interface

End Namespace
