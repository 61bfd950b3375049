' Declares one phone layout rule for a country and field name: prefix, suffix, length limits,
' format and an availability flag, plus read-only audit fields.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerPhoneStructure
        Inherits IBusinessObject

        Property CountryCode() As String
        Property FieldName() As String
        Property Prefix() As String
        Property Suffix() As String
        Property MaxLength() As Integer
        Property Format() As String
        Property AvailableFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' MinLength is declared after the audit fields but is writable, like MaxLength.
        ''' </summary>
        Property MinLength As Integer
    End Interface
End Namespace
