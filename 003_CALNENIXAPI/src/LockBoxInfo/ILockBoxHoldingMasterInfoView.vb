' Presents a holding master with a status and a count and amount breakdown (error, posted,
' unposted, validated), along with its batch, parameter and posting context. It carries the
' operations that validate and post transactions, post the batch and create unapplied receipts.
' PostedFlag is the one settable property, and every other property is read-only. The key-based
' methods take organization, unit, file, batch and bank sequence explicitly, while PostBatch takes
' no arguments.
Imports CALNENIX.API.Core

Namespace LockBoxInfo
Public Interface ILockBoxHoldingMasterInfoView

    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "
    ''' <summary>
    ''' Each category count is a Long paired with a Decimal amount of the same category.
    ''' </summary>
    ReadOnly Property Status() As String
    ReadOnly Property ErrorCount() As Long
    ReadOnly Property ErrorAmount() As Decimal
    ReadOnly Property PostedCount() As Long
    ReadOnly Property PostedAmount() As Decimal
    ReadOnly Property UnpostedCount() As Long
    ReadOnly Property UnpostedAmount() As Decimal
    ReadOnly Property ValidatedCount() As Long
    ReadOnly Property ValidatedAmount() As Decimal
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property Batch() As String
    ReadOnly Property FileId() As Long
    ReadOnly Property FileName() As String
    ReadOnly Property CalculatedCount() As Long
    ReadOnly Property BaseCalculatedAmount() As Decimal
    ReadOnly Property ActualCalculatedAmount() As Decimal
    Property PostedFlag() As Boolean

#End Region

#Region " Standard Properties "
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
#End Region

#Region " Foreign Key Properties "
    ReadOnly Property DonationParentProduct() As String
    ReadOnly Property DonationProductCode() As String
    ReadOnly Property DonationRateCode() As CALNENIX.API.Core.ICode
    ReadOnly Property DonationRateCodeString() As String
    ReadOnly Property DonationRateStructure() As CALNENIX.API.Core.ICode
    ReadOnly Property DonationRateStructureString() As String
#End Region

    ReadOnly Property BatchInfo() As CALNENIX.API.AccountingInfo.IARBatch

    ReadOnly Property Details() As ILockBoxHoldingDetails
    ReadOnly Property BatchDate() As Date
    ReadOnly Property PostDate() As Date
    ReadOnly Property ParameterInfo() As ILockBoxParameter
    ReadOnly Property IsCreatePostedReceipt() As Boolean
    ReadOnly Property IsAllowAddition() As Boolean
    ReadOnly Property LckHoldingMasterInfo() As ILockBoxHoldingMaster
    ''' <summary>
    ''' PostedBatchFlag is read-only and is a separate member from the settable PostedFlag.
    ''' </summary>
    ReadOnly Property PostedBatchFlag() As Boolean

    ''' <summary>
    ''' The parameter order is organization, unit, file, batch, bank sequence. This matches the
    ''' file-before-batch order of ILockBoxHoldingMasterInfoViewList.Fill but not the
    ''' batch-before-file order of ILockBoxHoldingMasters.Fill. A detail's Integer BankSeq widens to
    ''' the Long here without conversion.
    ''' </summary>
    Function ValidateTransactions(ByVal OrgId As String, ByVal OrgUnitId As String, ByVal FileId As Long, ByVal Batch As String, ByVal BankSeq As Long) As Boolean
    ''' <summary>
    ''' The parameter named FieldId sits in the file ID position that the sibling methods call
    ''' FileId.
    ''' </summary>
    Function PostTransactions(ByVal OrgId As String, ByVal OrgUnitId As String, ByVal FieldId As Long, ByVal Batch As String, ByVal BankSeq As Long) As Boolean
    Function PostBatch() As Boolean
    Function CreateUnappliedReceipt(ByVal OrgId As String, ByVal OrgUnitId As String, ByVal FileId As Long, ByVal Batch As String, ByVal BankSeq As Long) As Boolean
    ''' <summary>
    ''' This overload takes an ObjectKey of checked items in place of a single key tuple, and VB
    ''' selects it by its single argument.
    ''' </summary>
    Function PostTransactions(ByVal CheckedKeys As ObjectKey) As Boolean

End Interface

End Namespace
