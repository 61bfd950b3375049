Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace ApplicationInfo
	''' <summary>
	''' Application codes. Fill takes Subsystem, Type and Code as Strings, matching the properties
	''' each IApplicationCode exposes.
	''' </summary>
	Public Interface IApplicationCodes
		Inherits IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationCode
		Function CreateNew() As IApplicationCode
		Function AddNew() As IApplicationCode
		Function Add(ByVal Item As IApplicationCode) As Integer
		Sub Remove(ByVal Item As IApplicationCode)
		''' <summary>
		''' Fills a List of application codes.
		''' </summary>
		''' <param name="Subsystem">Required. String. Subsystem Code (ex. "AC") </param>
		''' <param name="Type">Required. String. Type Code (ex. "CUSTNAMEOPTION") </param>
		''' <param name="Code">Optional. String. Code (ex. "AC001") </param>
		Overloads Sub Fill(ByVal Subsystem As String, ByVal Type As String, ByVal Code As String)
	End Interface
End Namespace
