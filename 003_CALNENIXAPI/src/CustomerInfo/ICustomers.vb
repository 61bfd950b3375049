' Declares the customer collection contract: the usual indexer, CreateNew, AddNew, Add and Remove,
' and a Fill by master and sub customer identifiers. It can create a sub-customer under an
' existing master identifier. It also exposes a read-only description of the duplicate-check
' fields and two duplicate-handling functions.
Imports System
Imports CALNENIX.API.Core

Namespace CustomerInfo
	Partial Public Interface ICustomers
        Inherits IBusinessObjectCollection

#Region " Properties "
        ReadOnly Property FieldsInvolvedInCustomerDuplicateCheck() As ICustomerDuplicateMatchFunctionDetails
#End Region

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As ICustomer
        Function CreateNew() As ICustomer
        Function AddNew() As ICustomer
        Function Add(Item As ICustomer) As Integer
        Sub Remove(Item As ICustomer)
        ''' <summary>
        ''' Overloads lets this Fill coexist with other Fill signatures of the same name; overload
        ''' resolution picks it when called with a String and an Integer.
        ''' </summary>
        Overloads Sub Fill(MasterCustomerId As String, SubCustomerId As Integer)
        Function CreateNewSubCustomer(MasterCustomerId As String) As ICustomer
#End Region

#Region " Methods / Functions "
        ''' <summary>
        ''' It takes six strings and returns a String array rather than ICustomer objects.
        ''' </summary>
        Function GetPotentialMatchCustomers(LastName As String,
                                            FirstName As String,
                                            Email As String,
                                            State As String,
                                            City As String,
                                            FormattedAddress As String) As String()

        ''' <summary>
        ''' Each tuple pairs a String and an Integer, the same types as MasterCustomerId and
        ''' SubCustomerId. RetainedCustomer is Optional and defaults to Nothing, so callers may omit
        ''' it.
        ''' </summary>
        Function SSODeleteDuplicateCustomers(TrsJobId As Long, Customers As Tuple(Of String, Integer)(), Optional RetainedCustomer As ICustomer = Nothing) As Boolean

#End Region
    End Interface
End Namespace
