' Describes where one field sits in an address-detail layout for a record type: its caption, line
' number and position, delimiter and prefix, whether it appears on screen or on labels, and its
' required flag and maximum length.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAddressDetailStructure
        Inherits IBusinessObject

        Property RecordType As String
        Property FieldName As String
        Property Caption As String
        Property LineNumber As Integer
        Property Position As Integer
        Property Delimiter As String
        Property Prefix As String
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
