' Business object holding a table name and a level indicator string.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IExcludeTab
		Inherits IBusinessObject

		Property TableName() As String
		Property LevelIndicator() As String

	End Interface
End Namespace
