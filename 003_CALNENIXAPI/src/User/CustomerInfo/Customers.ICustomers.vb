' The members of ICustomers that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of Customers.
Namespace User.CustomerInfo

    Partial Public Class Customers
        Implements Global.CALNENIX.API.CustomerInfo.ICustomers

#Region " ICustomers members no job of this program calls "

        ''' <summary>
        ''' Private, so only a call through an ICustomers reference reaches it, and that call throws
        ''' before any work is done.
        ''' </summary>
        Private Function NI001_CreateNew() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomers.CreateNew
            Throw New NotImplementedException()
        End Function

        Private Function NI002_AddNew() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomers.AddNew
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The Item argument is never read, so passing Nothing gives this same exception rather
        ''' than an argument error.
        ''' </summary>
        Private Function NI003_Add(ByVal [Item] As Global.CALNENIX.API.CustomerInfo.ICustomer) As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomers.Add
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' A Sub with no result; nothing is removed before the throw.
        ''' </summary>
        Private Sub NI004_Remove(ByVal [Item] As Global.CALNENIX.API.CustomerInfo.ICustomer) Implements Global.CALNENIX.API.CustomerInfo.ICustomers.Remove
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Throws whatever MasterCustomerId is given; no lookup or customer creation takes place.
        ''' </summary>
        Private Function NI005_CreateNewSubCustomer(ByVal [MasterCustomerId] As String) As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomers.CreateNewSubCustomer
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' None of the six strings is examined, so empty or Nothing values give the same exception.
        ''' </summary>
        Private Function NI006_GetPotentialMatchCustomers(ByVal [LastName] As String, ByVal [FirstName] As String, ByVal [Email] As String, ByVal [State] As String, ByVal [City] As String, ByVal [FormattedAddress] As String) As String() Implements Global.CALNENIX.API.CustomerInfo.ICustomers.GetPotentialMatchCustomers
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Inside this method the parameter named Customers hides the class of the same name; the
        ''' brackets only escape the identifier.
        ''' </summary>
        Private Function NI007_SSODeleteDuplicateCustomers(ByVal [TrsJobId] As Long, ByVal [Customers] As Global.System.Tuple(Of String, Integer)(), Optional ByVal [RetainedCustomer] As Global.CALNENIX.API.CustomerInfo.ICustomer = Nothing) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomers.SSODeleteDuplicateCustomers
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Reading this ReadOnly property through ICustomers throws, so even inspecting the
        ''' interface's values fails here.
        ''' </summary>
        Private ReadOnly Property NI008_FieldsInvolvedInCustomerDuplicateCheck() As Global.CALNENIX.API.CustomerInfo.ICustomerDuplicateMatchFunctionDetails Implements Global.CALNENIX.API.CustomerInfo.ICustomers.FieldsInvolvedInCustomerDuplicateCheck
            Get
                Throw New NotImplementedException()
            End Get
        End Property

#End Region

    End Class

End Namespace
