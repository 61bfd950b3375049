' Declares the indexed collection of query view security rows. Fill takes four strings that match,
' by name, the four editable properties of IMetaDataQueryViewSecurity.
Namespace MetaDataInfo

Partial Public Interface IMetaDataQueryViewSecurities
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetaDataQueryViewSecurity
    Function CreateNew() As IMetaDataQueryViewSecurity
    Function AddNew() As IMetaDataQueryViewSecurity
    Function Add(ByVal Item As IMetaDataQueryViewSecurity) As Integer
    Sub Remove(ByVal Item As IMetaDataQueryViewSecurity)
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String,
             ByVal UserGroup As String, ByVal ViewName As String)

End Interface

End Namespace
