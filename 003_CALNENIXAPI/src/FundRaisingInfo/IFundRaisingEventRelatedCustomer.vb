' Declares a customer related to an event detail, keyed by the String and Integer customer pair.
' It holds relationship type, relationship and status code pairs, a chosen address id and address
' type, and read-only links to the customer and address. Title, message and logo image URL texts
' complete the record.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRelatedCustomer
        Inherits IBusinessObject

#Region " Properties "

        Property FundRaisingEventRelatedCustomerId() As Long

        Property FundRaisingEventDetailId() As Long

        Property MasterCustomerId() As String

        Property SubCustomerId() As Integer

        Property RelationshipTypeCode() As ICode

        Property RelationshipTypeCodeString() As String

        Property RelationshipCode() As ICode

        Property RelationshipCodeString() As String

        Property RelationshipStatusCode() As ICode

        Property RelationshipStatusCodeString() As String

        ''' <summary>
        ''' CustomerAddressId is settable, while the RelatedCustomerAddressInfo object below has no
        ''' setter.
        ''' </summary>
        Property CustomerAddressId() As Long

        ReadOnly Property RelatedCustomerAddressInfo() As ICustomerAddress

        Property CustomerAddressTypeCode() As ICode

        Property CustomerAddressTypeCodeString() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property RelatedCustomer() As ICustomer

        Property PrTitle() As String

        Property PrMessage() As String

        Property PrLogoImageURL() As String

#End Region 'Properties

    End Interface

End Namespace
