' Numbers eleven editor kinds 0 to 10; the brackets let VB keywords serve as member names.
Namespace Common
Public Enum CommandParameterEditorType
    [String]
    [Boolean]
    Screen
    APIObject
    [Integer]
    [Date]
    DateTime
    CustomerId
    OrderNumber
    InvoiceNumber
    Email
End Enum
End Namespace
