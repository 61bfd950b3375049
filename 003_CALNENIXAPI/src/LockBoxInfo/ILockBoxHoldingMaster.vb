' Holds the header for one lock box file within a batch: the file name, calculated count with base
' and actual totals, a posted flag, and the donation product and rate settings. Its detail lines
' and AR batch are exposed as read-only children.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Shared.Types

Namespace LockBoxInfo
Public Interface ILockBoxHoldingMaster
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property Batch() As String
    Property FileId() As Long
    Property FileName() As String
    ''' <summary>
    ''' CalculatedCount and the two calculated amounts are settable here, while
    ''' ILockBoxHoldingMasterInfoView exposes the same names as read-only.
    ''' </summary>
    Property CalculatedCount() As Long
    Property BaseCalculatedAmount() As Decimal
    Property ActualCalculatedAmount() As Decimal
    Property PostedFlag() As Boolean

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

#End Region

#Region " Child Properties "

    ReadOnly Property Details() As ILockBoxHoldingDetails
    ReadOnly Property BatchInfo() As CALNENIX.API.AccountingInfo.IARBatch


#End Region

    Property DonationParentProduct() As String
    Property DonationProductCode() As String
    ''' <summary>
    ''' The donation rate structure and rate code each come as an ICode with a String twin.
    ''' </summary>
    Property DonationRateStructure() As CALNENIX.API.Core.ICode
    Property DonationRateStructureString() As String
    Property DonationRateCode() As CALNENIX.API.Core.ICode
    Property DonationRateCodeString() As String

End Interface
End Namespace
