' Typed collection contract for ICommitteeStructureDetail items.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo


Public Interface ICommitteeStructureDetails
  Inherits IBusinessObjectCollection

#Region " Properties "

	''' <summary>
	''' This is the default property, so list(i) reads the item at Integer position i.
	''' </summary>
	Default ReadOnly Property Item(ByVal nIndex As Integer) As ICommitteeStructureDetail

	Function CreateNew() As ICommitteeStructureDetail

	Function AddNew() As ICommitteeStructureDetail

  Function Add(ByVal Item As ICommitteeStructureDetail) As Integer

  Sub Remove(ByVal Item As ICommitteeStructureDetail)

  ''' <summary>
  ''' Fill is keyed by the Long CommitteeStructureDetailId, which the detail exposes as a settable
  ''' property rather than a read-only one.
  ''' </summary>
  Sub Fill(ByVal CommitteeStructureDetailId As Long )

#End Region

End Interface
End Namespace
