' Declares speaker appearances and their collection, which Fill loads by a single Long
' CustomerSpeakerEngagementId. An appearance records a date, group event, location, title and
' comments for the customer given by MasterCustomerId and SubCustomerId, and exposes that customer
' as a read-only ICustomer.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace SpeakerInfo

    Public Interface ISpeakerAppearances
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISpeakerAppearance
        Function CreateNew() As ISpeakerAppearance
        Function AddNew() As ISpeakerAppearance
        Function Add(Item As ISpeakerAppearance) As Integer
        Sub Remove(Item As ISpeakerAppearance)
        Sub Fill(CustomerSpeakerEngagementId As Long)
    End Interface

    Public Interface ISpeakerAppearance
        Inherits IBusinessObject

        Property CustomerSpeakerEngagementId() As Long
        Property MasterCustomerId() As String
        ''' <summary>
        ''' SubCustomerId is an Integer and MasterCustomerId is a String, the same pair that
        ''' ISpeakerCustomers.Fill takes.
        ''' </summary>
        Property SubCustomerId() As Integer
        Property AppearanceDate() As Date
        Property GroupEvent() As String
        Property Location() As String
        Property Title() As String
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property Customer() As ICustomer
    End Interface

End Namespace
