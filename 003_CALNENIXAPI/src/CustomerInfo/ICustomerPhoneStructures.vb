' Declares the typed collection of phone structures, with element-typed Item, creation, Add and
' Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPhoneStructures
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerPhoneStructure

        Function CreateNew() As ICustomerPhoneStructure
        Function AddNew() As ICustomerPhoneStructure
        Function Add( ByVal Item As ICustomerPhoneStructure ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerPhoneStructure )

        Sub Fill(ByVal CountryCode As String, ByVal FieldName As String)
        ''' <summary>
        ''' GetDefaultStructure takes only a country code, whereas Fill also needs a field name, and
        ''' it returns no value.
        ''' </summary>
        Sub GetDefaultStructure(ByVal countryCode As String)

    End Interface

End Namespace
