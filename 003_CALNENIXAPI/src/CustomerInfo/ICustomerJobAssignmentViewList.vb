' Typed collection of ICustomerJobAssignmentView rows. Item shadows the base indexer so that it
' returns the row type. Fill takes a Long, the same type as the row's VolCustomerJobAssignmentId.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerJobAssignmentViewList
        Inherits IBusinessObjectCollection

#Region " Items "

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerJobAssignmentView

#End Region

#Region " Methods "

        Overloads Function CreateNew() As ICustomerJobAssignmentView
        Function AddNew() As ICustomerJobAssignmentView
        Function Add(ByVal Item As ICustomerJobAssignmentView) As Integer
        Overloads Sub Remove(ByVal Item As ICustomerJobAssignmentView)

        Overloads Sub Fill(ByVal VolCustomerJobAssignmentId As Long)

#End Region

    End Interface

End Namespace
