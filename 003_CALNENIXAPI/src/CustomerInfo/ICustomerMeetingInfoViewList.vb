' Declares the typed collection of ICustomerMeetingInfoView rows, with element-typed Item,
' creation, Add and Remove members and a keyed Fill.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerMeetingInfoViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerMeetingInfoView

        Function CreateNew() As ICustomerMeetingInfoView
        Function AddNew() As ICustomerMeetingInfoView
        Function Add( ByVal Item As ICustomerMeetingInfoView ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerMeetingInfoView )

        ''' <summary>
        ''' Each of the five Fill arguments matches a view property by name and type, for example
        ''' ShipSubCustomerId is Integer and ProductId is Long.
        ''' </summary>
        Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal ShipMasterCustomerId As String, ByVal ShipSubCustomerId As Integer, ByVal ProductId As Long)

    End Interface
End Namespace
