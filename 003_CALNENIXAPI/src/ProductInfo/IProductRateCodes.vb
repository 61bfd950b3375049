' Declares the typed collection of IProductRateCode items with create, add, remove and Fill
' members. It also has lookups: GetRate overloads by default, by rate structure, or by structure
' and code, plus GetRateWithRIAuditType and GetDefaultUnits, which returns an Int64 for a given
' rate code.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductRateCodes
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductRateCode

      Function CreateNew() As IProductRateCode
      Function AddNew() As IProductRateCode
      Function Add(ByVal Item As IProductRateCode) As Integer
      Sub Remove(ByVal Item As IProductRateCode)
      Sub Fill(ByVal ProductId As Long, ByVal RateStructure As String, ByVal RateCode As String)
      Overloads Function GetRate(Optional ByVal IsWebDefault As Boolean = False) As IProductRateCode
      Overloads Function GetRate(ByVal RateStructure As String, Optional ByVal IsWebDefault As Boolean = False) As IProductRateCode
      ''' <summary>
      ''' GetRate("X") binds to the one-String overload with IsWebDefault False. GetRate("X", "Y")
      ''' binds here instead, and this overload has no web flag.
      ''' </summary>
      Overloads Function GetRate(ByVal RateStructure As String, ByVal RateCode As String) As IProductRateCode
      Function AddRateCode(ByVal RateStructure As String, ByVal RateCode As String) As IProductRateCode
      Function AddRateCode() As IProductRateCode
      Sub SetPropertiesToReadOnly()
      Function GetRateWithRIAuditType(ByVal RateStructure As String) As IProductRateCode
      Function GetDefaultUnits(ByVal oRateCode As IProductRateCode) As Int64
   End Interface

End Namespace
