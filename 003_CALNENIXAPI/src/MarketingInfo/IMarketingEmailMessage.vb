' Declares an e-mail message record with subject, body and format code, together with a typed
' collection filled by organization, unit and message code. The message exposes related mail
' masters and a code list as get-only properties. CheckSpelling is its only method.
Namespace MarketingInfo
Public Interface IMarketingEmailMessage
	Inherits CALNENIX.API.Core.IBusinessObject

	Property OrganizationId() As String
	Property OrganizationUnitId() As String
	Property Description() As String
	Property EmailSubject() As String
	Property EmailBody() As String
	Property ActiveFlag() As Boolean
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As DateTime
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As DateTime
	ReadOnly Property ConcurrencyId() As Long
	ReadOnly Property MailMasters() As IMarketingMailMasters
	Property EmailMessageCode() As String
	ReadOnly Property MessageTextPreview() As String
	ReadOnly Property EmailAPIPropertyList() As CALNENIX.API.Core.ICodeList
	Property EmailBodyAPICompatible() As String
	''' <summary>
	''' The e-mail format is declared as a pair: an ICode and a String counterpart, both settable.
	''' </summary>
	Property EmailFormatCode() As CALNENIX.API.Core.ICode
	Property EmailFormatCodeString() As String
	Sub CheckSpelling()
End Interface

Public Interface IMarketingEmailMessages
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingEmailMessage
	Function CreateNew() As IMarketingEmailMessage
	Function AddNew() As IMarketingEmailMessage
	Function Add(ByVal Item As IMarketingEmailMessage) As Integer
	Sub Remove(ByVal Item As IMarketingEmailMessage)
	Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal EmailMessageCode As String)
End Interface
End Namespace
