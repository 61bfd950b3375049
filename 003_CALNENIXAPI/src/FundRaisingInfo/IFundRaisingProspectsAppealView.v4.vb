' Declares a read-only view of one appeal activity for a prospect. It exposes the prospect's
' master and sub ids, appeal date and code, activity, description, classification, campaign, fund,
' comments, appeal activity id, and organization and unit, all as plain values.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


  Public Interface IFundRaisingProspectsAppealView
    Inherits IBusinessObject

    ReadOnly Property MasterCustomerId As String
    ReadOnly Property SubCustomerId As Integer
    ReadOnly Property AppealDate As DateTime
    ReadOnly Property AppealCode As String
    ReadOnly Property Activity As String
    ReadOnly Property Description As String
    ReadOnly Property Classification As String
    ReadOnly Property Campaign As String
    ReadOnly Property Fund As String
    ReadOnly Property Comments As String
    ReadOnly Property AppealActivityId As Long

    ReadOnly Property OrganizationUnitId As String
    ReadOnly Property OrganizationId As String

  End Interface


End Namespace
