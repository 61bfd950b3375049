' Declares one GDPR activity record for a customer: a coded activity type, comments, resolution
' date, flag and user, audit stamps, the customer's display name, and an anonymization flag.
Namespace CustomerInfo

    Public Interface ICustomerGdprActivity
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Entity Properties "

        Property CustomerGdprActivityId As String
        Property MasterCustomerId As String
        ''' <summary>
        ''' SubCustomerId and ConcurrencyId are String here, while other entities in this namespace
        ''' use Integer and Long.
        ''' </summary>
        Property SubCustomerId As String
        Property GdprActivityCode As CALNENIX.API.Core.ICode
        Property GdprActivityCodeString As String
        Property Comments As String
        Property ResolvedDate As Date
        Property ResolvedFlag As Boolean
        Property ResolvedBy As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As String
        Property LastFirstName As String
        Property IsCustomerAnonymized As Boolean
        ''' <summary>
        ''' CustomerInfo returns the ICustomers collection, not a single ICustomer.
        ''' </summary>
        ReadOnly Property CustomerInfo As ICustomers

#End Region

    End Interface


End Namespace
