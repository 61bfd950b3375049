' Defines a customer tax exemption record with its exemption id, country and state codes, date
' range and active flag, plus a collection that Fill loads by CustomerTaxExemptId.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerTaxExemptInfo
      Inherits IBusinessObject

      Property MasterCustomerId As String
      ''' <summary>
      ''' SubCustomerId is a String in this record, and ConcurrencyId below is one too, instead of
      ''' the Integer and Long that most customer records here use.
      ''' </summary>
      Property SubCustomerId As String

      Property BeginDate As DateTime
      Property EndDate As DateTime

      Property TaxExemptId As String

      Property Comments As String
      ReadOnly Property AddedBy() As String
      ''' <summary>
      ''' Date and DateTime name the same type in Visual Basic, so these audit dates match the
      ''' DateTime ones elsewhere.
      ''' </summary>
      ReadOnly Property AddedOn() As Date
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As Date
      ReadOnly Property ConcurrencyId() As String

      Property CustomerTaxExemptId As String
      Property CountryCode As ICode
      Property CountryCodeString As String
      Property State As ICode
      Property StateString As String
      Property ActiveFlag As Boolean

   End Interface

   Public Interface ICustomerTaxExemptInfoList
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerTaxExemptInfo
      Function CreateNew() As ICustomerTaxExemptInfo
      Function AddNew() As ICustomerTaxExemptInfo
      Function Add(ByVal Item As ICustomerTaxExemptInfo) As Integer
      Sub Remove(ByVal Item As ICustomerTaxExemptInfo)
      Sub Fill(CustomerTaxExemptId As String)

   End Interface
End Namespace
