' Declares a marketing list entry and a typed collection filled by a single Long id. Each entry
' carries both a ProspectId and a MasterCustomerId/SubCustomerId pair, along with per-channel use
' flags and counts. The imports supply the ICustomer and ICode types used by the get-only
' CustomerInfo, ProspectInfo and MarketingListInfo links and the source code pair.
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.SourceInfo
Namespace MarketingInfo
Public Interface IMarketingListDetail
	Inherits CALNENIX.API.Core.IBusinessObject

	Property MarketingListDetailId() As Long
	Property OrganizationId() As String
	Property OrganizationUnitId() As String
	Property ProspectId() As String
	Property MasterCustomerId() As String
	Property SubCustomerId() As Integer
	Property UnlimitedUseFlag() As Boolean
	''' <summary>
	''' Mail, phone, fax, e-mail and combined channels each come as a Boolean flag followed by an
	''' Integer count. UnlimitedUseFlag sits before them as a separate Boolean.
	''' </summary>
	Property MailUseFlag() As Boolean
	Property MailUseNumber() As Integer
	Property PhoneUseFlag() As Boolean
	Property PhoneUseNumber() As Integer
	Property FaxUseFlag() As Boolean
	Property FaxUseNumber() As Integer
	Property EmailUseFlag() As Boolean
	Property EmailUseNumber() As Integer
	Property CombinedUseFlag() As Boolean
	Property CombinedUseNumber() As Integer
	Property ListServDeleteFlag() As Boolean
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As DateTime
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As DateTime
	ReadOnly Property ConcurrencyId() As Long
	Property ListCode() As String
	Property CustomerProspectName() As String
	Property CustomerProspectAddress() As String
	ReadOnly Property CustomerInfo() As ICustomer
	ReadOnly Property ProspectInfo() As IMarketingProspect
	ReadOnly Property MarketingListInfo() As IMarketingListMaster
	Property OriginalSourceCode() As ICode
	Property OriginalSourceCodeString() As String
	Property OriginalListCode() As String
	Property CustomerTypeCode() As String
End Interface

Public Interface IMarketingListDetails
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingListDetail
	Function CreateNew() As IMarketingListDetail
	Function AddNew() As IMarketingListDetail
	Function Add(ByVal Item As IMarketingListDetail) As Integer
	Sub Remove(ByVal Item As IMarketingListDetail)
	''' <summary>
	''' Fill takes only MarketingListDetailId, unlike the collections in this namespace that are
	''' filled by organization and unit keys.
	''' </summary>
	Sub Fill(ByVal MarketingListDetailId As Long)
End Interface
End Namespace
