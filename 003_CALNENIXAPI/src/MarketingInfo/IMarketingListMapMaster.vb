' Declares the mapping header for a list source and category. It covers file format, delimiter,
' enclosure and date format codes, customer class and status codes for individuals and companies,
' relationship codes, and the fields used for duplicate checks. Its Details property returns the
' IMarketingListMapDetails rows declared alongside. Its typed collection is filled by list source
' and category, the same two values the detail collection's Fill starts with. PopulateTable is its
' only method.
Imports CALNENIX.API.Core
Namespace MarketingInfo
Public Interface IMarketingListMapMaster
	Inherits CALNENIX.API.Core.IBusinessObject

	''' <summary>
	''' Most coded settings are declared twice: once as an ICode and once as a settable String
	''' counterpart.
	''' </summary>
	Property ListSourceCode() As ICode
	Property ListSourceCodeString() As String
	Property FileFormatCode() As ICode
	Property FileFormatCodeString() As String
	Property DelimiterCode() As ICode
	Property DelimiterCodeString() As String
	Property EnclosedByCode() As ICode
	Property EnclosedByCodeString() As String
	Property ListRecordTypeCode() As ICode
	Property ListRecordTypeCodeString() As String
	Property IndivCustomerClassCode() As ICode
	Property IndivCustomerClassCodeString() As String
	Property IndivCustomerStatusCode() As ICode
	Property IndivCustomerStatusCodeString() As String
	Property CompCustomerClassCode() As ICode
	Property CompCustomerClassCodeString() As String
	Property CompCustomerStatusCode() As ICode
	Property CompCustomerStatusCodeString() As String
	Property DateFormatCode() As ICode
	Property DateFormatCodeString() As String
	Property RelationshipType() As ICode
	Property RelationshipTypeString() As String
	Property RelationshipCode() As ICode
	Property RelationshipCodeString() As String
	Property ReciprocalCode() As ICode
	Property ReciprocalCodeString() As String
	Property AddressDuplicateCheckFlag() As Boolean
	Property IgnoreHeaderFlag() As Boolean
	Property ActiveFlag() As Boolean
	Property Comments() As String
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As DateTime
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As DateTime
	ReadOnly Property ConcurrencyId() As Long
	ReadOnly Property Details() As IMarketingListMapDetails
	Property ListCategory() As String
	''' <summary>
	''' Duplicate checks are declared separately for prospects and customers. Each is given by an
	''' API property and by a field, and every one has its String counterpart.
	''' </summary>
	Property ProspectDuplicateCheckAPIProperty() As ICode
	Property ProspectDuplicateCheckAPIPropertyString() As String
	Property CustomerDuplicateCheckAPIProperty() As ICode
	Property CustomerDuplicateCheckAPIPropertyString() As String
	Property ProspectDuplicateCheckField() As ICode
	Property ProspectDuplicateCheckFieldString() As String
	Property CustomerDuplicateCheckField() As ICode
	Property CustomerDuplicateCheckFieldString() As String
	''' <summary>
	''' MarketingListMasters and MarketingProspectSchema are get-only collections reached from the
	''' header.
	''' </summary>
	ReadOnly Property MarketingListMasters() As IMarketingListMasters
	ReadOnly Property MarketingProspectSchema() As IMarketingProspects
	Sub PopulateTable()
End Interface

Public Interface IMarketingListMapMasters
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingListMapMaster
	Function CreateNew() As IMarketingListMapMaster
	Function AddNew() As IMarketingListMapMaster
	Function Add(ByVal Item As IMarketingListMapMaster) As Integer
	Sub Remove(ByVal Item As IMarketingListMapMaster)
	Sub Fill(ByVal ListSourceCode As String, ByVal ListCategory As String)
End Interface
End Namespace
