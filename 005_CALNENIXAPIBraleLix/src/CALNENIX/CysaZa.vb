Imports CALNENIX.API.BraleLix
Imports CALNENIX.API.Core
Imports CALNENIX.API.Generated

Namespace Global.CALNENIX
<Serializable()> _
Public Class CysaZa

	''' <summary>
	''' returns application parameter value against specific subsystem ans parameter name
	''' </summary>
	''' <param name="SubSystem">application parameter subsystem</param>
	''' <param name="AppParameter">application parameter name</param>
	''' <returns>parameter value</returns>
	Public Shared Function GetAppParameterValue(ByVal SubSystem As String, ByVal AppParameter As String) As String
		' Stays empty when no cached parameter matches, so callers get an empty string rather than
		' Nothing.
		Dim strParameterValue As String = String.Empty
		' Both filters apply, so a match needs the subsystem and the parameter name.
		Dim objParameters As API.ApplicationInfo.IApplicationParameters = CType(CacheLoader.LoadBOCFromCache(GetType(API.ApplicationInfo.IApplicationParameters), New CacheFilterItem() {New CacheFilterItem("Subsystem", SubSystem), _
																																		   New CacheFilterItem("ParameterName", AppParameter)}), API.ApplicationInfo.IApplicationParameters)
		' If several rows match, only the first is used.
		If (objParameters.Count > 0) Then
			strParameterValue = objParameters(0).ParameterValue
		End If

		Return (strParameterValue)
	End Function

End Class
End Namespace
