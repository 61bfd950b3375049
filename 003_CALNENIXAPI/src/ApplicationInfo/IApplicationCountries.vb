Namespace ApplicationInfo
	''' <summary>
	''' Typed collection of IApplicationCountry. Fill takes a single country code String.
	''' </summary>
	Public Interface IApplicationCountries
		Inherits Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationCountry
		Function CreateNew() As IApplicationCountry
		Function AddNew() As IApplicationCountry
		Function Add(ByVal Item As IApplicationCountry) As Integer
		Sub Remove(ByVal Item As IApplicationCountry)
		''' <summary>
		''' Fill the Application Country Collection
		''' </summary>
		''' <param name="CountryCode">String country code to fill by.</param>
		Sub Fill(ByVal CountryCode As String)
	End Interface
End Namespace
