' Typed collection contract for ICommitteeSearchRepresentingCustomersView rows. The Region
' directive around the members only groups them in the editor.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo

Public Interface ICommitteeSearchRepresentingCustomersViewList
  Inherits IBusinessObjectCollection

#Region " Properties "

	Default ReadOnly Property Item(ByVal nIndex As Integer) As ICommitteeSearchRepresentingCustomersView

	Function CreateNew() As ICommitteeSearchRepresentingCustomersView

	Function AddNew() As ICommitteeSearchRepresentingCustomersView

  Function Add(ByVal Item As ICommitteeSearchRepresentingCustomersView) As Integer

  Sub Remove(ByVal Item As ICommitteeSearchRepresentingCustomersView)

  ''' <summary>
  ''' Both keys are strings, matching the view's String MasterCustomerId and SubCustomerId.
  ''' </summary>
  Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As String)

#End Region

End Interface

End Namespace
