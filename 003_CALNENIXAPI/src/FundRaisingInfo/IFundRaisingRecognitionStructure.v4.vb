' Declares one recognition structure for an organization and unit, with a description, lifetime,
' always-process and active flags, and a count of qualifying months. It also has read-only audit
' and concurrency members, read-only Campaigns, Funds and Levels collections, and its
' RecognitionStructure key string.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

	Public Interface IFundRaisingRecognitionStructure
		Inherits IBusinessObject


		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property Description As String
		Property LifetimeFlag As Boolean
		Property AlwaysProcessFlag As Boolean
		Property QualifyingMonths As Integer
		Property ActiveFlag As Boolean
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As DateTime
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As DateTime
		ReadOnly Property ConcurrencyId As Long
		ReadOnly Property Campaigns As IFundRaisingCampaigns
		ReadOnly Property Funds As IFundRaisingFunds
		ReadOnly Property Levels As IFundRaisingRecognitionLevels
		Property RecognitionStructure As String   ' KEY PROP - Justifies rename
	End Interface

End Namespace
