' Declares the typed collection of customer postal maps, with element-typed Item, creation, Add
' and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPostalMaps
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerPostalMap

        Function CreateNew() As ICustomerPostalMap
        Function AddNew() As ICustomerPostalMap
        Function Add( ByVal Item As ICustomerPostalMap ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerPostalMap )

        ''' <summary>
        ''' Fill takes CountryCode as a String and takes no organization or unit ids, although each
        ''' map carries both.
        ''' </summary>
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CountryCode As String, ByVal PostalCode As String, ByVal PrimarySearchGroup As String)

    End Interface

End Namespace
