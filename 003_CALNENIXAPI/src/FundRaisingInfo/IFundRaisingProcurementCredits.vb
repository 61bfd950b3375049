' Defines the typed collection of procurement credits, with indexed access, creation, add and
' remove. Fill takes the procurement id and the master/sub customer pair, the same three keys each
' credit carries.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementCredits
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingProcurementCredit
    Function CreateNew() As IFundRaisingProcurementCredit
    Function AddNew() As IFundRaisingProcurementCredit
    Function Add(ByVal Item As IFundRaisingProcurementCredit) As Integer
    Sub Remove(ByVal Item As IFundRaisingProcurementCredit)
    Sub Fill(ByVal FundRaisingProcurementId As Long, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)
End Interface
End Namespace
