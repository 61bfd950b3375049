' Read-only projection carrying a secondary description and its total qualified count for one
' organization, unit, publication and statement date.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph3A1View
		Inherits IBusinessObject


		ReadOnly Property SecondaryDescription() As String
		ReadOnly Property TotalQualified() As Decimal
		ReadOnly Property OrganizationId() As String
		ReadOnly Property OrganizationUnitId() As String
		ReadOnly Property Publication() As String
		ReadOnly Property StatementDate() As Date


	End Interface
End Namespace
