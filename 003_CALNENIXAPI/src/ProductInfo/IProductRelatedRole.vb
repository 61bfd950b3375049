' Declares one role tied to a product by ProductId and RoleCode, with a description and read-only
' audit stamps. RoleCode is a plain String, not an ICode pair.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx


Namespace ProductInfo

    Public Interface IProductRelatedRole
        Inherits IBusinessObject

        Property ProductId() As Long
        Property RoleCode() As String
        Property Description() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long


    End Interface

End Namespace
