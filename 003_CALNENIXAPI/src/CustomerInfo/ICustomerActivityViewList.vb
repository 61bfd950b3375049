' Defines the typed collection of ICustomerActivityView items, which ICustomerActivityView returns
' as FollowUpActivityViews. It mirrors the item members of ICustomerActivities, namely CreateNew,
' AddNew, Add, Remove, Fill by CustomerActivityId and GetAdditionalFilter, without that
' interface's contact-tracking and delete methods.
Option Explicit On
Option Strict On 
Namespace CustomerInfo

    Public Interface ICustomerActivityViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        '************************************************************************
        ' Properties
        '************************************************************************
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As CustomerInfo.ICustomerActivityView

        '************************************************************************
        ' Methods
        '************************************************************************
        Function CreateNew() As CustomerInfo.ICustomerActivityView

        Overloads Function AddNew() As CustomerInfo.ICustomerActivityView 'this is used as a special case.

        Function Add(ByVal Item As CustomerInfo.ICustomerActivityView) As Integer

        Shadows Sub Remove(ByVal Item As CustomerInfo.ICustomerActivityView)

        ''' <summary>
        ''' Fill is keyed by a single CustomerActivityId.
        ''' </summary>
        Sub Fill(ByVal CustomerActivityId As Long)

        Function GetAdditionalFilter() As String

    End Interface

End Namespace
