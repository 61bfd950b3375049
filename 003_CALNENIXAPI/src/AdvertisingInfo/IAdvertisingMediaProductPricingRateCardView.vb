' Declares a read-only row for media product rate-card pricing and a typed collection of such
' rows. No row property has a setter, so callers read rows through this contract but cannot change
' them. Coded values come as an ICode paired with its string form.
Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace AdvertisingInfo

	Public Interface IAdvertisingMediaProductPricingRateCardView
		Inherits IBusinessObject

		ReadOnly Property OrganizationId As String

		ReadOnly Property OrganizationUnitId As String

		ReadOnly Property MediaDescription As String

		ReadOnly Property MediaTypeCode As ICode

		ReadOnly Property MediaTypeCodeString As String

		ReadOnly Property ReportSortOrder As Integer

		ReadOnly Property ProductCode As String

		ReadOnly Property ProductTypeCode As ICode

		ReadOnly Property ProductTypeCodeString As String

		ReadOnly Property AdTypeCode As String

		ReadOnly Property AdSizeCode As String

		ReadOnly Property AdColorWebmediaCode As String

		ReadOnly Property AdPremiumPositionCode As String

		''' <summary>
		''' This sort order is an ICode with a string twin, unlike the Integer ReportSortOrder and
		''' RateCodeDisplayOrder.
		''' </summary>
		ReadOnly Property RateStructureSortOrder As ICode

		ReadOnly Property RateStructureSortOrderString As String

		ReadOnly Property RateStructure As ICode

		ReadOnly Property RateStructureString As String

		ReadOnly Property RateCodeDisplayOrder As Integer

		ReadOnly Property RateCode As ICode

		ReadOnly Property RateCodeString As String

		''' <summary>
		''' Price is a Decimal, while CurrencyCode and RateCardYear below are plain strings rather
		''' than ICode pairs.
		''' </summary>
		ReadOnly Property Price As Decimal

		ReadOnly Property MediaCode As String

		ReadOnly Property CurrencyCode As String

		ReadOnly Property RateCardYear As String

	End Interface

	''' <summary>
	''' Typed collection of the rate-card rows above, indexed by Integer position.
	''' </summary>
	Public Interface IAdvertisingMediaProductPricingRateCardViewList
		Inherits IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingMediaProductPricingRateCardView
		Function CreateNew() As IAdvertisingMediaProductPricingRateCardView
		Function AddNew() As IAdvertisingMediaProductPricingRateCardView
		Function Add(ByVal Item As IAdvertisingMediaProductPricingRateCardView) As Integer
		Sub Remove(ByVal Item As IAdvertisingMediaProductPricingRateCardView)
	End Interface
End Namespace
