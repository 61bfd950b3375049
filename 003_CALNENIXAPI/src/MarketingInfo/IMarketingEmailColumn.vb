' Declares a column record, keyed by ColumnKey and pointing at a table and column with sample
' TestData, plus a typed collection whose Fill takes only that key.
Namespace MarketingInfo
Public Interface IMarketingEmailColumn
	Inherits CALNENIX.API.Core.IBusinessObject

	Property ColumnKey() As String
	Property TableName() As String
	Property ColumnName() As String
	Property TestData() As String
	''' <summary>
	''' Only the creation audit pair is exposed, and both are get-only.
	''' </summary>
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As DateTime
End Interface

Public Interface IMarketingEmailColumns
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingEmailColumn
	Function CreateNew() As IMarketingEmailColumn
	Function AddNew() As IMarketingEmailColumn
	Function Add(ByVal Item As IMarketingEmailColumn) As Integer
	Sub Remove(ByVal Item As IMarketingEmailColumn)
	Sub Fill(ByVal ColumnKey As String)
End Interface
End Namespace
