' Declares the contract for a membership product record: editable identity, member-group and
' renewal settings, read-only audit values, and linked children such as counts, postal links and
' rate subscriptions. Several settings come as a pair: an ICode property and a String property
' with the same name plus "String", so callers can use either form. Postal links are reached
' through PostalLinks or started with CreatePostalLink, which takes no product id, unlike the
' CreatePostalLink on IMembershipProductPostalLinks.
Namespace MembershipInfo
Partial Public Interface IMembershipProduct
    Inherits CALNENIX.API.Core.IBusinessObject


    Property ProductId() As Long
    Property OrganizationId() As String
    Property OrganizationUnitId() As String

    Property MemberGroup() As CALNENIX.API.Core.ICode
    Property MemberGroupString() As String
    Property Level1() As String
    Property Level2() As String
    Property Level3() As String
    Property Description() As String
    Property DefaultEndMask() As CALNENIX.API.Core.ICode
    Property DefaultEndMaskString() As String
    Property RecalculateRenewalFlag() As Boolean
    Property RenewAllComponentsFlag() As Boolean
    Property SubgroupMasterCustomer() As String
    Property SubgroupSubCustomer() As Integer

    ''' <summary>
    ''' Audit and concurrency values have getters only, so callers can read them but not set them
    ''' through this interface.
    ''' </summary>
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property Counts() As IMembershipCounts
    ''' <summary>
    ''' Gets the Postal Links for current product object
    ''' </summary>
    ReadOnly Property PostalLinks() As IMembershipProductPostalLinks

    Property DefaultStartMask() As CALNENIX.API.Core.ICode
    Property DefaultStartMaskString() As String
    ReadOnly Property Subscriptions() As IMembershipRateSubscriptions


    ''' <summary>
    ''' Only CountryCode is required. A call such as CreatePostalLink("US") passes StateCode,
    ''' PostalCodeFrom and PostalCodeTo as Nothing.
    ''' </summary>
    Function CreatePostalLink(ByVal CountryCode As String,
                                    Optional ByVal StateCode As String = Nothing,
                                    Optional ByVal PostalCodeFrom As String = Nothing,
                                    Optional ByVal PostalCodeTo As String = Nothing) _
                          As IMembershipProductPostalLink

    'Product related fields
    ReadOnly Property Product() As CALNENIX.API.ProductInfo.IProduct
    ReadOnly Property SubGroupCustomer() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property TotalSubGroupProductCurrentActiveMemberCount() As Integer
    ReadOnly Property TotalSubGroupProductProformaMemberCount() As Integer
    ReadOnly Property ProductCode() As String
    Property Level1List() As CALNENIX.API.Core.ICodeList
    ReadOnly Property MembershipGroupDetail() As IMembershipGroupDetail
    Property IncludeInCountFlag() As Boolean

    ''' <summary>
    ''' The master flag and the membership dates are read-only here, while IncludeInCountFlag just
    ''' above can be set.
    ''' </summary>
    ReadOnly Property MasterProductFlag() As Boolean
    ReadOnly Property MembershipStartDate() As DateTime
    ReadOnly Property MembershipEndDate() As DateTime

    Property AssociateClassCode() As CALNENIX.API.Core.ICode
    Property AssociateClassCodeString() As String
    ReadOnly Property MemberProductInfo() As CALNENIX.API.ProductInfo.IProduct
    Property OnlineContentURL() As String

End Interface

End Namespace
