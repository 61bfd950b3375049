' Declares a read-only, flattened row that combines a contract with one of its media, plus a typed
' list of such rows. Each row repeats the contract terms and three customer roles (advertiser,
' bill-to and agency), each with a master id, a sub id, a Cusmastsubid String, a label name and a
' search name. It also carries media details, including the linked product fields and the invoice
' rule. Every row property is ReadOnly, so rows cannot be edited through this interface. The list
' is populated through Fill with organization, unit, contract and contract media ids.
Imports CALNENIX.API.Core

Namespace AdvertisingInfo

	Partial Public Interface IAdvertisingContractMediaView
		Inherits IBusinessObject
#Region " Properties "

#Region " Customer Properties "

		ReadOnly Property ContractId As Long

		ReadOnly Property OrganizationId As String

		ReadOnly Property OrganizationUnitId As String

#End Region

#Region " Advertiser Properties "

		ReadOnly Property AdvertiserMasterCustomerId As String

		ReadOnly Property AdvertiserSubCustomerId As Integer

		''' <summary>
		''' Cusmastsubid is a String held alongside the separate master and sub ids, and the same
		''' trio repeats for the bill and agency roles.
		''' </summary>
		ReadOnly Property AdvertiserCusmastsubid As String

		ReadOnly Property AdvertiserLabelName As String

		ReadOnly Property AdvertiserSearchName As String

#End Region

#Region " Bill-to-Customer Properties "

		ReadOnly Property BillMasterCustomerId As String

		ReadOnly Property BillSubCustomerId As Integer

		ReadOnly Property BillCusmastsubid As String

		ReadOnly Property BillLabelName As String

		ReadOnly Property BillSearchName As String

#End Region

#Region " Agency Properties "

		ReadOnly Property AgencyMasterCustomerId As String

		ReadOnly Property AgencySubCustomerId As Integer

		ReadOnly Property AgencyCusmastsubid As String

		ReadOnly Property AgencyLabelName As String

		ReadOnly Property AgencySearchName As String

#End Region

		ReadOnly Property PONumber As String

		ReadOnly Property ContractClassCode As ICode

		ReadOnly Property ContractClassCodeString As String

		ReadOnly Property ContractStatusCode As ICode

		ReadOnly Property ContractStatusCodeString As String

		ReadOnly Property ContractStatusDate As Date

		ReadOnly Property EffectiveDate As Date

		ReadOnly Property ExpirationDate As Date

		''' <summary>
		''' RateCardYearCode is a plain String here, whereas IAdvertisingContract exposes it as an
		''' ICode with a separate String form.
		''' </summary>
		ReadOnly Property RateCardYearCode As String

		ReadOnly Property RateStructure As ICode

		ReadOnly Property RateStructureString As String

		ReadOnly Property RateCode As ICode

		ReadOnly Property RateCodeString As String

		ReadOnly Property WebRateCode As ICode

		ReadOnly Property WebRateCodeString As String

		ReadOnly Property FrequencyCommitment As Decimal

		ReadOnly Property FrequencyStatusCode As ICode

		ReadOnly Property FrequencyStatusCodeString As String

		ReadOnly Property FrequencyRuleCode As ICode

		ReadOnly Property FrequencyRuleCodeString As String

		ReadOnly Property TearSheetAdvertiserQuantity As Decimal

		ReadOnly Property TearSheetAgencyQuantity As Decimal

		ReadOnly Property OverrideAgencyDiscountPercent As Decimal

		ReadOnly Property ActualFrequency As Decimal

		ReadOnly Property EarnedPages As Decimal

		ReadOnly Property ContractMediaId As Long

		ReadOnly Property MediaCode As String

		''' <summary>
		''' MediaActiveFlag is typed String, not Boolean like the ActiveFlag properties on the code
		''' records, so it has to be read as text.
		''' </summary>
		ReadOnly Property MediaActiveFlag As String

		ReadOnly Property MediaDescription As String

		''' <summary>
		''' The four MediaLinked properties are all Strings, covering the linked product id, parent,
		''' code and subsystem.
		''' </summary>
		ReadOnly Property MediaLinkedProductId As String

		ReadOnly Property MediaLinkedParentProduct As String

		ReadOnly Property MediaLinkedProductCode As String

		ReadOnly Property MediaLinkedProductSubsystem As String


		ReadOnly Property MediaTypeCode As ICode

		ReadOnly Property MediaTypeCodeString As String

		ReadOnly Property MediaClassCode As ICode

		ReadOnly Property MediaClassCodeString As String

		ReadOnly Property InvoiceRuleCode As ICode

		ReadOnly Property InvoiceRuleCodeString As String

		ReadOnly Property AvailableToInvoiceDate As Date

#End Region

	End Interface

	Partial Public Interface IAdvertisingContractMediaViewList
		Inherits IBusinessObjectCollection

		Shadows Default ReadOnly Property Item(nIndex As Integer) As IAdvertisingContractMediaView

		Function CreateNew() As IAdvertisingContractMediaView

		Function AddNew() As IAdvertisingContractMediaView

		Function Add(Item As IAdvertisingContractMediaView) As Integer

		Sub Remove(Item As IAdvertisingContractMediaView)

		''' <summary>
		''' The parameter order is organization, unit, contract id, then contract media id. This
		''' differs from IAdvertisingContractMediaList.Fill, where ContractMediaId comes first.
		''' </summary>
		Shadows Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ContractId As Long, ByVal ContractMediaId As Long)

	End Interface

End Namespace
