' Declares one customer's use of an address: a master/sub customer key and customer address id,
' label lines, routing and directory flags, status, seasonal dates and one-time-use order data. It
' also exposes get-only audit stamps, histories and label strings in several formats. Its methods
' link, delink, promote or mark the address bad, build the formatted detail, log changes, set or
' query a deletion mark and impose required and maximum-length rules.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAddressDetail
        Inherits IBusinessObject

        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property CustomerAddressId As Long
        ''' <summary>
        ''' Coded fields come in pairs: an ICode and a String twin, here and again for
        ''' AddressStatusCode. A caller can therefore set either form through this contract.
        ''' </summary>
        Property AddressTypeCode As ICode
        Property AddressTypeCodeString As String
        Property PrioritySeq As Integer
        Property LabelName As String
        Property CompanyName As String
        Property AttentionLine As String
        Property PersonalLine As String
        Property JobTitle As String
        Property MailStop As String
        Property FormattedDetail As String
        Property APFlag As Boolean
        Property ShipToFlag As Boolean
        Property BillToFlag As Boolean
        Property DirectoryFlag As Boolean
        Property ConfidentialFlag As Boolean
        Property DirectoryPriority As Long
        Property AddressStatusCode As ICode
        Property AddressStatusCodeString As String
        Property AddressStatusChangeDate As Date
        Property RecurFlag As Boolean
        Property SeasonalStartDate As Date
        Property SeasonalEndDate As Date
        Property OneTimeUseFlag As Boolean
        Property OneTimeUseOrderNumber As String
        ''' <summary>
        ''' Audit stamps, ConcurrencyId and both history collections are get-only, so callers cannot
        ''' set them through this interface.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ReadOnly Property Histories As ICustomerAddressHistories
        ReadOnly Property OrderAddressHistories As CALNENIX.API.OrderInfo.IOrderAddressHistories


        ReadOnly Property Address As ICustomerAddress
        ''' <summary>
        ''' Attention and company customers are set here as master/sub key pairs, while
        ''' AttentionCustomer and CompanyCustomer below are get-only ICustomer properties.
        ''' </summary>
        Property AttentionMasterCustomer As String
        Property AttentionSubCustomer As Integer
        Property CompanyMasterCustomer As String
        Property CompanySubCustomer As Integer
        ReadOnly Property AttentionCustomer As ICustomer
        Property CreateCorporateRelationshipFlag As Boolean
        ReadOnly Property CustomerInformation As ICustomer
        ReadOnly Property AddressLabel As String
        ReadOnly Property IsAddressLinked As Boolean
        ReadOnly Property CompanyCustomer As ICustomer
        ReadOnly Property AddressLabelWithHTMLLineBrakes As String
        Property ManualBadStatusFlag As Boolean
        ReadOnly Property AddressLabelWithoutAddressTypeCode As String
        Property WebMobileDirectory As Boolean
        ReadOnly Property AddressTypeCodeList As ICodeList
        ReadOnly Property AddressLabelWithoutAddressTypeCodeAndStreet As String
        ReadOnly Property AddressLabelWithAddressID As String

        ''' <summary>
        ''' LinkAddress names the other customer by master and sub id and the address by
        ''' CusAddressID, passing record type, label name and status code as strings. It,
        ''' DelinkAddress, MakeAddressPrimary and MakeAddressBad all report their outcome as a
        ''' Boolean.
        ''' </summary>
        Function LinkAddress(ByVal MasterCustomerID As String, ByVal SubCustomerID As Integer, ByVal RecordType As String, ByVal LabelName As String, ByVal AddressStatusCode As String, ByVal CusAddressID As Long) As Boolean
        Sub BuildFormattedDetail()
        Function DelinkAddress() As Boolean
        Sub LogAddressChangeInformation()
        Function MakeAddressPrimary() As Boolean
        Function MakeAddressBad() As Boolean
        Sub SetAddressDeletionMark(ByVal MarkForDeletion As Boolean)
        Function IsAddressMarkedForDeletion() As Boolean
        Sub ImposeRequiredAndMaxLength()
    End Interface

End Namespace
