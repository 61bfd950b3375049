Imports System.Data.SqlClient
Imports CALNENIX.API.Core
Namespace AdvertisingInfo
	''' <summary>
	''' Detail year rows of one schedule, reached through IAdvertisingSchedule.DetailYears. Fill
	''' takes seven Strings, including codes that each item exposes as ICode objects with String
	''' twins.
	''' </summary>
	Public Interface IAdvertisingScheduleDetailYears
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingScheduleDetailYear

		Function CreateNew() As IAdvertisingScheduleDetailYear

		Function AddNew() As IAdvertisingScheduleDetailYear

		Function Add(ByVal Item As IAdvertisingScheduleDetailYear) As Integer

		Sub Remove(ByVal Item As IAdvertisingScheduleDetailYear)
		''' <param name="AdvertisingScheduleId">String Advertising Schedule Id to use to fill by.</param>
		''' <param name="RateCardYearCode">String Rate Card Year Code to fill by.</param>
		''' <param name="RateStructure">String Rate Card Structure to use to fill by.</param>
		''' <param name="RateCode">String Rate Code to use to fill by.</param>
		''' <param name="CurrencyCode">String Currency Code to use to fill by.</param>
		''' <param name="OrganizationId">String Organization Id to use to fill by.</param>
		''' <param name="OrganizationUnitId">String Organization Unit Id to use to fill by.</param>
		Sub Fill(ByVal AdvertisingScheduleId As String,
						  ByVal RateCardYearCode As String,
						  ByVal RateStructure As String,
						  ByVal RateCode As String,
						  ByVal CurrencyCode As String,
						  ByVal OrganizationId As String,
						  ByVal OrganizationUnitId As String)
	End Interface
End Namespace
