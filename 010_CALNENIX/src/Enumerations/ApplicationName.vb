Namespace Enumerations
''' <summary>
''' MILEREL_ENTERPRISE is 0, so it is the value of any unassigned field.
''' </summary>
Public Enum ApplicationName
    MILEREL_ENTERPRISE
    MILEREL_PLATFORM
    MILEREL_ECOMMERCE
    MILEREL_ANALYTICS
    MILEREL_CONNECT
End Enum
End Namespace
