' Typed collection of ICustomerGdprActivity. Item shadows the base indexer so that it returns the
' activity type. Fill takes one String, the same type as the activity's CustomerGdprActivityId.
Namespace CustomerInfo
    
    Public Interface ICustomerGdprActivities
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Default Item "

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerGdprActivity

#End Region

#Region " Methods "

        Overloads Function CreateNew() As ICustomerGdprActivity
        Overloads Function AddNew() As ICustomerGdprActivity
        Function Add(ByVal Item As ICustomerGdprActivity) As Integer
        Overloads Sub Remove(ByVal Item As ICustomerGdprActivity)

        Overloads Sub Fill(ByVal CustomerGdprActivityId As String)

#End Region

    End Interface

End Namespace
