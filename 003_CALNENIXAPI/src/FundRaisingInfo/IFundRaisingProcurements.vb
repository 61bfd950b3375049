' Defines the typed collection of procurements, with indexed access, creation, add, remove and a
' Fill by Long id. ProcessApproval takes an option string and an untyped ArrayList of procurement
' ids to act on together.
Imports System.Collections


Namespace FundRaisingInfo
Public Interface IFundRaisingProcurements
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingProcurement
    Function CreateNew() As IFundRaisingProcurement
    Function AddNew() As IFundRaisingProcurement
    Function Add(ByVal Item As IFundRaisingProcurement) As Integer
    Sub Remove(ByVal Item As IFundRaisingProcurement)
    Sub Fill(ByVal FundRaisingProcurementId As Long)
    Sub ProcessApproval(ByVal ProcessOption As String, ByVal ProcurementIdArray As System.Collections.ArrayList)


End Interface
End Namespace
