' Declares one postal link of a membership product: a country, a state and a From/To pair of
' postal code strings, tied to a product by ProductId, with read-only audit values and the parent
' product.
Namespace MembershipInfo
Partial Public Interface IMembershipProductPostalLink
    Inherits CALNENIX.API.Core.IBusinessObject


    Property MembershipProductPostalLinkId() As Long
    Property ProductId() As Long
    Property PostalCodeFrom() As String
    Property PostalCodeTo() As String

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long

    Property State() As CALNENIX.API.Core.ICode
    Property StateString() As String
    Property CountryCode() As CALNENIX.API.Core.ICode
    Property CountryCodeString() As String

    'Parent Record
    ReadOnly Property Product() As CALNENIX.API.ProductInfo.IProduct

End Interface
End Namespace
