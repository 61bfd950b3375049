' Declares a typed list of EFT settings and the EFT record. The record holds bank routing and
' account data, contact and ship-to details, company identity, receipt type, debit account and
' reject-collection counts. It also carries read-only audit fields and a read-only GL cash
' account. The list's Fill needs five positional arguments: organization, reject limit, unit,
' company number and profile code.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationEftInfoList
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationEftInfo
        Overloads Function CreateNew() As IApplicationEftInfo
        Shadows Function AddNew() As IApplicationEftInfo
        Function Add(ByVal Item As IApplicationEftInfo) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEftInfo)
        ''' <summary>
        ''' MaxRejectPaymentCollectionAttempts sits second, between OrganizationId and
        ''' OrganizationUnitId, unlike the record's property order. Positional calls must follow
        ''' this signature exactly.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal MaxRejectPaymentCollectionAttempts As Integer, ByVal OrganizationUnitId As String, ByVal CompanyNumber As String, ByVal ProfileCode As String)

    End Interface

    Public Interface IApplicationEftInfo
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property RoutingNumber() As String
        Property BankName() As String
        Property BankAccountNumber() As String
        Property ContactLabelName() As String
        Property ContactFormattedPhone() As String
        Property ContactEmail() As String
        Property BeginDate() As DateTime
        Property EndDate() As DateTime
        Property ShipLabelName() As String
        Property ShipPhone() As String
        Property ShipAddress1() As String
        Property ShipAddress2() As String
        Property ShipAddress3() As String
        Property ShipAddress4() As String
        Property ShipCity() As String
        Property ShipStateCode() As String
        Property ShipPostalCode() As String
        Property ModemNumber() As String
        Property ShipEmail() As String
        Property CorporateName() As String
        Property TaxId() As String
        Property ReceiptTypeCode() As Core.ICode
        Property ReceiptTypeCodeString() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        Property ProfileCode() As String
        ReadOnly Property GLCashAccount() As GeneralLedgerInfo.IGLCashAccount
        Property CompanyIdentification() As String
        ''' <summary>
        ''' CompanyNumber and DebitAccount each come as an ICode with a String twin. CompanyNumber
        ''' is an ICode here but a plain String in the Fill argument.
        ''' </summary>
        Property CompanyNumber() As Core.ICode
        Property CompanyNumberString() As String
        Property DebitAccount() As Core.ICode
        Property DebitAccountString() As String
        ''' <summary>
        ''' BankAccountNumberEncrypted is a separate settable String next to BankAccountNumber, so
        ''' each can be written on its own through this interface.
        ''' </summary>
        Property BankAccountNumberEncrypted() As String
        Property BankRejPaymentCollectionAttempts() As Integer
        Property MaxRejectPaymentCollectionAttempts() As Integer

    End Interface

End Namespace
