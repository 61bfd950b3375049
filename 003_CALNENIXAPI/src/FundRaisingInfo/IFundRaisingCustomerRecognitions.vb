' Typed collection of IFundRaisingCustomerRecognition objects. Shadows members return recognitions
' instead of base types, and Fill loads by a single Long recognition id.
Option Strict Off
Imports CALNENIX.API.Core
Namespace FundRaisingInfo
  Public Interface IFundRaisingCustomerRecognitions
    Inherits IBusinessObjectCollection
    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCustomerRecognition
    Shadows Function AddNew() As IFundRaisingCustomerRecognition
    Shadows Function CreateNew() As IFundRaisingCustomerRecognition
    Shadows Function Add(ByVal Item As IFundRaisingCustomerRecognition) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingCustomerRecognition)
    Sub Fill(ByVal CustomerRecognitionId As Long)
  End Interface
End Namespace
