Imports CALNENIX.API.Core
Imports CALNENIX.Interfaces

Namespace CustomerInfo
    ''' <summary>
    ''' Collection of customer relationships. It adds corporate-employment helpers and a validation
    ''' pass on top of the common collection members.
    ''' </summary>
    Public Interface ICustomerRelationships
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerRelationship
        Function CreateNew() As ICustomerRelationship
        Function AddNew() As ICustomerRelationship
        Function Add(ByVal Item As ICustomerRelationship) As Integer
        Sub Remove(ByVal Item As ICustomerRelationship)
        ''' <summary>
        ''' Fills by the Long CustomerRelationshipId that each item carries.
        ''' </summary>
        Overloads Sub Fill(ByVal CustomerRelationshipId As Long)

        ''' <summary>
        ''' Property to check if we can fire OnPrimaryEmployer changes event on fill
        ''' </summary>
        Property CanFireOnPrimaryEmployementChange As Boolean

        ''' <summary>
        ''' Create Corporate employment relationship based on an
        ''' individual Employee and Employer customer records.
        ''' </summary>
        ''' <param name="EmployeeCustomerID">CustomerID of the Employee.</param>
        ''' <param name="EmployeeSubCustomerID">SubCustomerID of the Employee.</param>
        ''' <param name="EmployerCustomerID">CustomerID of the Employer.</param>
        ''' <param name="EmployerSubCustomerID">SubCustomerID of the Employer.</param>
        ''' <returns>return true is successful.</returns>
        Function CreateCorporateRelationship(ByVal EmployeeCustomerID As String, ByVal EmployeeSubCustomerID As Integer, ByVal EmployerCustomerID As String, ByVal EmployerSubCustomerID As Integer) As Boolean
        ''' <summary>
        ''' This overload adds IsEntryAutoCreated, which matches the settable property of the same
        ''' name on ICustomerRelationship. Both overloads return a Boolean and take the employee
        ''' pair before the employer pair.
        ''' </summary>
        Function CreateCorporateRelationship(ByVal EmployeeCustomerID As String, ByVal EmployeeSubCustomerID As Integer, ByVal EmployerCustomerID As String, ByVal EmployerSubCustomerID As Integer, ByVal IsEntryAutoCreated As Boolean) As Boolean

        ''' <summary>
        ''' Validates if Relationship Object has null or duplicate relationship created.
        ''' </summary>
        ''' <returns>True or False.</returns>
        Function ValidateNewOrModifiedItems() As Boolean

    End Interface
End Namespace
