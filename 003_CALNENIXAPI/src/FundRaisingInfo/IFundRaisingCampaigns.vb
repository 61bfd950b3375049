' Typed collection of IFundRaisingCampaign objects. Its Shadows members return campaigns instead
' of base-collection objects, and Fill is keyed by the organization, organization unit and
' campaign strings that each campaign also exposes.
Option Strict Off
Imports System
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingCampaigns
  Inherits IBusinessObjectCollection
  Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCampaign
  Shadows Function AddNew() As IFundRaisingCampaign
  Shadows Function CreateNew() As IFundRaisingCampaign
  Shadows Function Add(ByVal Item As IFundRaisingCampaign) As Integer
  Shadows Sub Remove(ByVal Item As IFundRaisingCampaign)
  Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Campaign As String)
End Interface
End Namespace
