' Declares the typed collection of potential duplicate pairs, with element-typed Item, creation,
' Add and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPotentialOneclickDuplicates
        Inherits IBusinessObjectCollection
        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerPotentialOneclickDuplicate

        Function CreateNew() As ICustomerPotentialOneclickDuplicate
        Function AddNew() As ICustomerPotentialOneclickDuplicate
        Function Add( ByVal Item As ICustomerPotentialOneclickDuplicate ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerPotentialOneclickDuplicate )

        ''' <summary>
        ''' Fill takes all four ids of a pair, and each matches an item property by name and type.
        ''' </summary>
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal DuplicateMasterCustomerId As String, ByVal DuplicateSubCustomerId As Integer)

    End Interface

End Namespace
