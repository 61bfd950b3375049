' Returns the address as validated, along with district, postal delivery and DPV details, who
' validated it and when, and a Status with an ExceptionMessage for failures. Every value is a
' String except ValidatedDate.
Imports CALNENIX.Common
Imports CALNENIX.Messaging.Authentication

Namespace Server.UniversalAddressHandler.Messages
  ''' <summary>
  ''' Represents the result of validating an address.
  ''' </summary>
  <Serializable()>
  Public Class Response
    Inherits MessageWithAccessToken

    Public Property CompanyName As String
    Public Property AddressLine1 As String
    Public Property AddressLine2 As String
    Public Property AddressLine3 As String
    Public Property AddressLine4 As String
    Public Property City As String
    Public Property State As String
    Public Property PostalCode As String
    Public Property Country As String
    Public Property County As String
    Public Property CongressionalDistrict As String
    Public Property PostalCarrierRoute As String
    Public Property PostalDeliveryPoint As String
    Public Property SchoolDistrict As String
    Public Property CommissionDistrict As String
    Public Property WardDistrict As String
    Public Property AssemblyDistrict As String
    Public Property ValidatedBy As String
    ''' <summary>
    ''' Date is a value type, so an unset ValidatedDate reads as Date.MinValue and cannot signal
    ''' absence with Nothing.
    ''' </summary>
    Public Property ValidatedDate As Date
    Public Property RDICode As String
    Public Property FipsCountyNumber As String
    Public Property USLotCode As String
    Public Property USLotSequence As String
    Public Property USLotHex As String
    Public Property DpvStatusCode As String
    Public Property DpvFootnoteCode As String
    Public Property DpvCmraCode As String
    ''' <summary>
    ''' Postal error details are held apart from Status and ExceptionMessage, so a response can
    ''' carry either kind of error, or both.
    ''' </summary>
    Public Property PostalErrorCode As String
    Public Property PostalErrorDescription As String
    Public Property Status As String
    Public Property ExceptionMessage As String
  End Class

End Namespace
