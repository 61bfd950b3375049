' Typed collection contract for ICommitteeNominationView rows, which carry nomination fields plus
' derived name and description columns.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo

Public Interface ICommitteeNominationViewList
  Inherits IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Integer) As ICommitteeNominationView

  Function CreateNew() As ICommitteeNominationView

  Function AddNew() As ICommitteeNominationView

  Function Add(ByVal Item As ICommitteeNominationView) As Integer

  Sub Remove(ByVal Item As ICommitteeNominationView)

  ''' <summary>
  ''' The parameter has no ByVal keyword, which VB treats as ByVal anyway. It is the nomination's
  ''' Long id.
  ''' </summary>
  Sub Fill(CommitteeNominationId As Long)

End Interface

End Namespace
