' Typed collection of ICustomerCommunication. Fill takes the master and sub customer ids plus the
' communication type and location codes as Strings, matching each item's CodeString properties.
Namespace CustomerInfo

    Public Interface ICustomerCommunications
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCommunication

        Function CreateNew() As ICustomerCommunication
        Overloads Function AddNew() As ICustomerCommunication

        Overloads Function Add(ByVal Item As ICustomerCommunication) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCommunication)

        Overloads Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CommTypeCode As String, ByVal CommLocationCode As String)

    End Interface

End Namespace
