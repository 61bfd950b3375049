' Describes how one address field is laid out for a country code: whether it is active, its
' caption, line and position, delimiter, screen and label visibility, and its required flag and
' maximum length.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAddressStructure
        Inherits IBusinessObject

        Property CountryCode As String
        Property FieldName As String
        Property ActiveFlag As Boolean
        Property Caption As String
        Property LineNumber As Integer
        Property Position As Integer
        Property Delimiter As String
        Property ScreenFlag As Boolean
        Property LabelFlag As Boolean
        Property RequiredFlag As Boolean
        Property MaxLength As Integer

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
    End Interface

End Namespace
