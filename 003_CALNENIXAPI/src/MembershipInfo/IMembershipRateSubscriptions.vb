' Declares the indexed collection of rate subscriptions. It adds a factory that takes member and
' subscription keys, and a query for the current subset that returns the same collection type.
Namespace MembershipInfo
Partial Public Interface IMembershipRateSubscriptions
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipRateSubscription
    Function CreateNew() As IMembershipRateSubscription
    Function AddNew() As IMembershipRateSubscription
    Function Add(ByVal Item As IMembershipRateSubscription) As Integer
    Sub Remove(ByVal Item As IMembershipRateSubscription)
    Sub Fill(ByVal MembershipRateSubscriptionID As Long)
    ''' <summary>
    ''' Every key except MemberProductID is a String. IncludeAssociates may be omitted, in which
    ''' case it arrives as False.
    ''' </summary>
    Function CreateMembershipSubscription(ByVal MemberProductID As Long,
                                       ByVal MemberRateStucture As String,
                                       ByVal MemberRateCode As String,
                                       ByVal SubscriptionParentProduct As String,
                                       ByVal SubscriptionProductCode As String,
                                       ByVal SubscriptionRateStructure As String,
                                       ByVal SubscriptionRateCode As String,
                                       Optional ByVal IncludeAssociates As Boolean = False) As IMembershipRateSubscription
    ''' <summary>
    ''' The result is typed IMembershipRateSubscriptions, so it offers the same Item, Add, Remove
    ''' and Fill members.
    ''' </summary>
    Function GetCurrentMembershipRateSubscriptions() As IMembershipRateSubscriptions
End Interface
End Namespace
