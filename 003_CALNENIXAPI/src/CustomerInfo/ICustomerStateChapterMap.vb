' Models a mapping from a country and state to chapters. A map record, identified by country and
' state, exposes a read-only collection of detail records. Each detail names a mapped chapter code
' and a customer, and points back to its map through CustomerStateChapterMapInfo. The map
' collection's Fill takes country and state, and the detail collection's Fill adds
' MappedChapterCode to those two.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerStateChapterMap
      Inherits IBusinessObject

      Property StateCode() As String
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ReadOnly Property ConcurrencyId() As Long
      Property CountryCode() As ICode
      Property CountryCodeString() As String
      ''' <summary>
      ''' This property is read-only, so callers change the details through the returned
      ''' collection's Add, AddNew and Remove rather than by replacing the collection.
      ''' </summary>
      ReadOnly Property CustomerStateChapterMapDetails() As ICustomerStateChapterMapDetails

   End Interface

#Region "Customer State Chapter Map Details"

   Public Interface ICustomerStateChapterMapDetails
      Inherits IBusinessObjectCollection
      Default ReadOnly Property Item(nIndex As Integer) As ICustomerStateChapterMapDetail

      Function CreateNew() As ICustomerStateChapterMapDetail

      Function AddNew() As ICustomerStateChapterMapDetail

      Function Add(Item As ICustomerStateChapterMapDetail) As Integer

      Sub Remove(Item As ICustomerStateChapterMapDetail)

      ''' <summary>
      ''' The country is passed as a string, while the detail itself exposes CountryCode as an ICode
      ''' with a CountryCodeString beside it.
      ''' </summary>
      Sub Fill(CountryCode As String,
               StateCode As String,
               MappedChapterCode As String)
   End Interface

   Public Interface ICustomerStateChapterMapDetail
      Inherits IBusinessObject

      Property StateCode() As String
      Property MappedChapterCode() As String
      Property MasterCustomerId() As String
      Property SubCustomerId() As Integer
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ReadOnly Property ConcurrencyId() As Long
      Property CountryCode() As ICode
      Property CountryCodeString() As String
      ''' <summary>
      ''' This back reference to the map is read-only, so a detail cannot be attached to a different
      ''' map through this interface.
      ''' </summary>
      ReadOnly Property CustomerStateChapterMapInfo() As ICustomerStateChapterMap
      ''' <summary>
      ''' This read-only ICustomer sits beside the settable MasterCustomerId and SubCustomerId
      ''' properties of the detail.
      ''' </summary>
      ReadOnly Property MapCustomerInfo() As ICustomer
   End Interface

#End Region

   Public Interface ICustomerStateChapterMaps
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerStateChapterMap

      Function CreateNew() As ICustomerStateChapterMap
      Function AddNew() As ICustomerStateChapterMap
      Function Add(ByVal Item As ICustomerStateChapterMap) As Integer
      Sub Remove(ByVal Item As ICustomerStateChapterMap)

      Sub Fill(CountryCode As String,
               StateCode As String)
   End Interface
End Namespace
