' Declares the typed collection of ICustomerMeetingAgenda entries over IBusinessObjectCollection,
' with a keyed Fill.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerMeetingAgendas
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        ''' <summary>
        ''' Shadows hides the base member of this name, so a caller holding this interface gets the
        ''' agenda type without a cast.
        ''' </summary>
        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerMeetingAgenda

        Function CreateNew() As ICustomerMeetingAgenda
        Function AddNew() As ICustomerMeetingAgenda
        Function Add( ByVal Item As ICustomerMeetingAgenda ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerMeetingAgenda )

        Sub Fill(ByVal AppointmentId As Decimal, ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MasterCustomerId As String, ByVal SubCustomerId As Decimal)

    End Interface

End Namespace
