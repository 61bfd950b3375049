' Defines the typed collection that IFundRaisingProcurement.Contacts returns, with indexed access,
' creation, add and remove, and a Fill taking one Long contact id.
Namespace FundRaisingInfo
Public Interface IFundRaisingProcurementContacts
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingProcurementContact
    Function CreateNew() As IFundRaisingProcurementContact
    Function AddNew() As IFundRaisingProcurementContact
    Function Add(ByVal Item As IFundRaisingProcurementContact) As Integer
    Sub Remove(ByVal Item As IFundRaisingProcurementContact)
    Sub Fill(ByVal FundRaisingProcurementContactId As Long)


End Interface
End Namespace
