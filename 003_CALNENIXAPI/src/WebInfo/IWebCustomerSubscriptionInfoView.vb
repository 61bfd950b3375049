' Declares a get-only view of one subscription order line: current and original order numbers,
' ship-to key, fulfil status, cycle, expiration and grace dates, product identifiers, the digital
' edition flag and the opt-out date.
Imports System

Namespace WebInfo

    Public Interface IWebCustomerSubscriptionInfoView
        Inherits Core.IBusinessObject
        ReadOnly Property OrderNumber() As String
        ReadOnly Property OrderLineNumber() As Decimal
        ReadOnly Property OriginalOrderNumber() As String
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property ShipMasterCustomerId() As String
        ReadOnly Property ShipSubCustomerId() As Integer
        ReadOnly Property FulfillStatusCode() As Core.ICode
        ReadOnly Property FulfillStatusCodeString() As String
        ReadOnly Property CycleBeginDate() As Date
        ReadOnly Property CycleEndDate() As Date
        ''' <summary>
        ''' Expirationdate keeps its lower-case spelling. VB resolves ExpirationDate to it because
        ''' names are case-insensitive.
        ''' </summary>
        ReadOnly Property Expirationdate() As Date
        ReadOnly Property GraceDate() As Date
        ReadOnly Property ProductId() As Long
        ReadOnly Property ProductCode() As String
        ReadOnly Property ParentProduct() As String
        ReadOnly Property ShortName() As String
        ReadOnly Property Subsystem() As String
        ReadOnly Property DigitalEditionFlag() As Boolean
        ''' <summary>
        ''' OptedOutDate is a non-nullable Date, so a subscription that never opted out cannot hold
        ''' a null here.
        ''' </summary>
        ReadOnly Property OptedOutDate() As Date
    End Interface

End Namespace
