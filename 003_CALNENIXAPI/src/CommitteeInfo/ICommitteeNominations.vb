' Typed collection contract for ICommitteeNomination items.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo
Public Interface ICommitteeNominations
  Inherits IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Integer) As ICommitteeNomination

  Function CreateNew() As ICommitteeNomination

  Function AddNew() As ICommitteeNomination

  Function Add(ByVal Item As ICommitteeNomination) As Integer

  Sub Remove(ByVal Item As ICommitteeNomination)

  ''' <summary>
  ''' Fill is keyed by the Long CommitteeNominationId, the same key type that
  ''' ICommitteeNominationViewList.Fill takes, so both can be filled from one id value.
  ''' </summary>
  Sub Fill(ByVal CommitteeNominationId As Long)


End Interface
End Namespace
