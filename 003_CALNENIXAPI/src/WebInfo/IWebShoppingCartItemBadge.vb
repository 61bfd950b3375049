' Contract for a badge attached to a shopping-cart line, holding name parts, company, location,
' badge type and a rate code description. Each badge refers to its cart line through
' WebShoppingCartItemId and is held in IWebShoppingCartItemBadges, which IWebShoppingCartItem
' exposes as ShoppingCartBadges.
Imports CALNENIX.API.Core
Imports System


Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebShoppingCartItemBadge
    Inherits IBusinessObject

    Property WebShoppingCartItemBadgeId() As Long
    Property WebShoppingCartItemId() As Long
    Property BadgeTypeCode() As ICode
    Property BadgeTypeCodeString() As String
    Property FullName() As String
    Property FirstName() As String
    Property CompanyName() As String
    Property City() As String
    Property State() As String
    Property PostalCode() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As String
    Property LastName() As String
    Property NickName() As String
    Property JobTitle() As String
    ''' <summary>
    ''' CountryCode is a plain string here, while BadgeTypeCode is an ICode with a string twin.
    ''' </summary>
    Property CountryCode() As String
    Property RateCodeDescription() As String
End Interface
End Namespace
