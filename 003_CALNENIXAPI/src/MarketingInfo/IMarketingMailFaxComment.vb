' Declares a fax comment record that pairs a coded field name with a free-text value under an
' organization, unit and key code. A typed collection alongside it has a Fill that takes all four
' of those keys.
Imports CALNENIX.API.Core
Namespace MarketingInfo
Public Interface IMarketingMailFaxComment
	Inherits CALNENIX.API.Core.IBusinessObject

	Property OrganizationId() As String
	Property OrganizationUnitId() As String
	Property FieldName() As ICode
	Property FieldNameString() As String
	Property FieldValue() As String
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As DateTime
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As DateTime
	ReadOnly Property ConcurrencyId() As Long
	''' <summary>
	''' KeyCodeInfo is a get-only IMarketingMailMaster link, while KeyCode is a settable String.
	''' </summary>
	ReadOnly Property KeyCodeInfo() As IMarketingMailMaster
	Property KeyCode() As String
End Interface

Public Interface IMarketingMailFaxComments
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMailFaxComment
	Function CreateNew() As IMarketingMailFaxComment
	Function AddNew() As IMarketingMailFaxComment
	Function Add(ByVal Item As IMarketingMailFaxComment) As Integer
	Sub Remove(ByVal Item As IMarketingMailFaxComment)
	Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal KeyCode As String, ByVal FieldName As String)
End Interface
End Namespace
