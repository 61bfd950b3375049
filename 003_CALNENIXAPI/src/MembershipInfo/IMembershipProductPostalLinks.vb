' Declares the indexed collection of postal links, with create, add, remove and fill members. Its
' CreatePostalLink needs the product id passed in, unlike the one on IMembershipProduct.
Namespace MembershipInfo
Partial Public Interface IMembershipProductPostalLinks
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    ''' <summary>
    ''' Because this is the Default property, callers can write links(0) in place of links.Item(0).
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipProductPostalLink
    Function CreateNew() As IMembershipProductPostalLink
    Function AddNew() As IMembershipProductPostalLink
    Function Add(ByVal Item As IMembershipProductPostalLink) As Integer
    Sub Remove(ByVal Item As IMembershipProductPostalLink)
    Sub Fill(ByVal MembershipProductPostalLinkId As Long)

    ''' <summary>
    ''' Creates a new unsaved postal link issued against the specified product.
    ''' </summary>
    ''' <returns>An unsaved postal link object.</returns>
    Function CreatePostalLink(ByVal ProductId As Long, ByVal CountryCode As String,
                                    Optional ByVal StateCode As String = Nothing,
                                    Optional ByVal PostalCodeFrom As String = Nothing,
                                    Optional ByVal PostalCodeTo As String = Nothing) _
                          As IMembershipProductPostalLink

End Interface
End Namespace
