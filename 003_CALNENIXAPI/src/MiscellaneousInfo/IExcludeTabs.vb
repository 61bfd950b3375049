' Narrows IBusinessObjectCollection to IExcludeTab items; Fill takes a single table name, the
' item's TableName.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IExcludeTabs
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IExcludeTab

		Function CreateNew() As IExcludeTab
		Function AddNew() As IExcludeTab
		Function Add(ByVal Item As IExcludeTab) As Integer
		Sub Remove(ByVal Item As IExcludeTab)
		Sub Fill(ByVal TableName As String)
	End Interface
End Namespace
