' Declares the typed collection of household member opt-in views, with element-typed Item,
' creation, Add and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOptInHouseholdMemberViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerOptInHouseholdMemberView


        Function CreateNew() As ICustomerOptInHouseholdMemberView
        Function AddNew() As ICustomerOptInHouseholdMemberView
        Function Add(ByVal Item As ICustomerOptInHouseholdMemberView) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerOptInHouseholdMemberView)



        ''' <summary>
        ''' Fill is keyed by a single CustomerOptInId.
        ''' </summary>
        Sub Fill(ByVal CustomerOptInId As Long)
    End Interface


End Namespace
