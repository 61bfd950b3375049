' Describes a temporary fundraising customer as an IBusinessObject with a Long
' FundRaisingTempCustomerId. It carries name parts, contact details and a four-line address. Coded
' values such as the relationship type and the address type appear twice, once as ICode and once
' as String. Its audit and concurrency fields are read-only.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.FundRaisingInfo
Imports CALNENIX.API.SolicitorInfo
Imports CALNENIX.API.GivingSocietyInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.SolicitationCodeInfo



Namespace FundRaisingInfo

    Public Interface IFundRaisingTempCustomer
        Inherits IBusinessObject


        Property FundRaisingTempCustomerId() As Long

        ''' <summary>
        ''' Each ICode property here is declared next to a String property with the same name plus a
        ''' String suffix. RelationshipTypeCode and AddressTypeCode both follow this pattern, so an
        ''' implementation has two typed views of each to keep consistent.
        ''' </summary>
        Property RelationshipTypeCode() As ICode

        Property RelationshipTypeCodeString() As String

        Property FirstName() As String

        Property MiddleName() As String

        Property LastName() As String

        Property NamePrefix() As String

        Property NameSuffix() As String

        Property NameCredentials() As String

        Property LabelName() As String

        Property SearchName() As String

        Property Nickname() As String

        Property BadgeName() As String

        Property PrimaryEmail() As String

        Property PrimaryHomePhone() As String

        Property PrimaryWorkPhone() As String

        Property CompanyName() As String

        Property Address1() As String

        Property Address2() As String

        Property Address3() As String

        Property Address4() As String

        Property City() As String

        Property State() As String

        Property PostalCode() As String

        Property CountryCode() As String

        Property AddressTypeCode() As ICode

        Property AddressTypeCodeString() As String


        ''' <summary>
        ''' AddedBy through ConcurrencyId have no setters, so only an implementation can change
        ''' them. Every field declared above them is read-write.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

    End Interface


End Namespace
