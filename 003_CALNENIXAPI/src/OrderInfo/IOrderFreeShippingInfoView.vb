' Describes a read-only view of an organization unit's free shipping settings. It covers the use,
' online-only and domestic-only flags, two text lines and a detail URL for web and again for
' mobile, the domestic and international ship-via descriptions, currency code, symbol and
' precision, and the FreeShippingTextId of the text record.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderFreeShippingInfoView
    Inherits IBusinessObject

    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String
    ReadOnly Property UseFreeShippingFlag As Boolean
    ReadOnly Property FreeShippingOnlineOnlyFlag As Boolean
    ReadOnly Property FreeShippingDomesticOnlyFlag As Boolean

    ReadOnly Property WebLine1Text As String
    ReadOnly Property WebLine2Text As String
    ReadOnly Property WebShippingDetailUrl As String

    ReadOnly Property MobileLine1Text As String
    ReadOnly Property MobileLine2Text As String
    ReadOnly Property MobileShippingDetailUrl As String

    ReadOnly Property FreeShippingDomesticShipViaDescription As String
    ReadOnly Property FreeShippingInternationalShipViaDescription As String
    ReadOnly Property CurrencyCode As String
    ReadOnly Property CurrencySymbol As String
    ReadOnly Property CurrencyPrecision As Decimal

    ReadOnly Property FreeShippingTextId As Long
End Interface
End Namespace
