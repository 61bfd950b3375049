' Declares the typed collection of ICustomerOptIn records. It adds a Fill keyed by opt-in id, a
' DataSet of delivery-method options, a default communication method, and a call that builds
' opt-ins from an IUnSubscribedOptionsList.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOptIns
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerOptIn

        Function CreateNew() As ICustomerOptIn
        Function AddNew() As ICustomerOptIn
        Function Add( ByVal Item As ICustomerOptIn ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerOptIn )

        ''' <summary>
        ''' Overloads lets this Long-keyed Fill sit beside any inherited Fill that has a different
        ''' signature.
        ''' </summary>
        Overloads Sub Fill(ByVal CustomerOptInId As Long)

        Property CustomerDeliveryMethodOptionList() As DataSet
        ReadOnly Property DefaultCommunicationMethod() As String

        ''' <summary>
        ''' CreateCustomerOptIn reports its outcome only as a Boolean.
        ''' </summary>
        Function CreateCustomerOptIn(ByVal oUnsubscribedOptionsList As IUnSubscribedOptionsList) As Boolean
        Function GetDefaultCommunicationMethodForCustomer(ByVal MasterCustomerId As String, ByVal SubCustomerID As Integer) As String

    End Interface


End Namespace
