' Declares a customer's speaker preferences and their collection, keyed by MasterCustomerId and
' SubCustomerId as passed to Fill. A record holds four permission flags and a StandardHonorarium
' stored as a String, and exposes the customer itself as read-only.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace SpeakerInfo

    Public Interface ISpeakerCustomers
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISpeakerCustomer
        Function CreateNew() As ISpeakerCustomer
        Function AddNew() As ISpeakerCustomer
        Function Add(Item As ISpeakerCustomer) As Integer
        Sub Remove(Item As ISpeakerCustomer)
        Sub Fill(MasterCustomerId As String, SubCustomerId As Integer)

    End Interface

    Public Interface ISpeakerCustomer
        Inherits IBusinessObject

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property AllowPublishFlag() As Boolean
        Property AllowRecordFlag() As Boolean
        Property AllowPhotographFlag() As Boolean
        Property AllowInterviewFlag() As Boolean
        Property StandardHonorarium() As String
        ''' <summary>
        ''' Here AddedBy, ChangedBy, ChangedOn and ConcurrencyId all have setters and only AddedOn
        ''' is read-only, so implementers must accept writes to those four members.
        ''' </summary>
        Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        Property ChangedBy() As String
        Property ChangedOn() As Date
        Property ConcurrencyId() As Long
        ReadOnly Property Customer() As ICustomer
    End Interface

End Namespace
