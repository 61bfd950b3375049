' Declares one recognition level within an organization and unit. It holds a customer type as
' ICode and String, an active flag, minimum and maximum amounts, and read-only audit and
' concurrency members. It also exposes the level's customer recognitions and the structure and
' level codes as plain strings.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


  Public Interface IFundRaisingRecognitionLevel
    Inherits IBusinessObject


    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property CustomerTypeCode As ICode
    Property CustomerTypeCodeString As String
    Property ActiveFlag As Boolean
    Property MinimumAmount As Decimal
    Property MaximumAmount As Decimal
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property CustomerRecognitions As IFundRaisingCustomerRecognitions
    Property RecognitionStructure As String        ' "Key" Property, justifies rename
    Property RecognitionLevelCode As String        ' "Key" Property, justifies rename
  End Interface

End Namespace
