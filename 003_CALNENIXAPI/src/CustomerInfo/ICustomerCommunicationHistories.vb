' Typed collection of ICustomerCommunicationHistory, the type that
' ICustomerCommunication.CommHistories returns. Its Fill is keyed by the Long
' CustomerCommHistoryId.
Namespace CustomerInfo

    Public Interface ICustomerCommunicationHistories
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCommunicationHistory

        Function CreateNew() As ICustomerCommunicationHistory
        Overloads Function AddNew() As ICustomerCommunicationHistory

        Overloads Function Add(ByVal Item As ICustomerCommunicationHistory) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCommunicationHistory)

        Overloads Sub Fill(ByVal CustomerCommHistoryId As Long)

    End Interface

End Namespace
