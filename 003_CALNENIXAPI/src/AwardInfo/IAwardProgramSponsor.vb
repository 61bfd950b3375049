' One sponsor of an award, with a sponsor customer, a separate contact customer, a Decimal amount
' and a description. Each party is a String/Int32 key pair that is settable, alongside a read-only
' ICustomer.
#Region " Imports "

Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

#End Region

Namespace AwardInfo
#Region " IAwardProgramSponsor "

    Public Interface IAwardProgramSponsor : Inherits IBusinessObject

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property AwardSponsorId As Int64

        Property AwardId As Int64

        Property MasterCustomerId As String

        Property SubCustomerId As Int32

        Property Amount As Decimal

        ''' <summary>
        ''' A second customer key pair, distinct from the sponsor's own
        ''' MasterCustomerId/SubCustomerId.
        ''' </summary>
        Property ContactMasterCustomerId As String

        Property ContactSubCustomerId As Int32

        Property Description As String

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime

        ReadOnly Property ConcurrencyId As Int64

        ''' <summary>
        ''' Sponsor and ContactInfo are both ICustomer, one for each key pair.
        ''' </summary>
        ReadOnly Property Sponsor As ICustomer

        ReadOnly Property ContactInfo As ICustomer

        ReadOnly Property SponsorLastFirstName As String

        ReadOnly Property SponsorLabelName As String


    End Interface

#End Region

End Namespace
