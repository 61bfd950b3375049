' Declares one registrant detail line tying a registrant to an event product, an event detail and
' an event master. It also holds an optional parent registrant id, a component flag, the billed
' fair market value and amount, a quantity, a wait-list flag, a parent order number and line, and
' code pairs for type, relationship and class.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRegistrantDetail
        Inherits IBusinessObject
#Region " Properties "

        Property FundRaisingEventRegistrantDetailId() As Long

        Property FundRaisingEventRegistrantId() As Long

        Property FundRaisingEventProductId() As Long

        Property FundRaisingEventDetailId() As Long

        Property ParentFundRaisingEventRegistrantId() As Long

        Property RegistrantTypeCode() As ICode

        Property RegistrantTypeCodeString() As String

        Property ComponentFlag() As Boolean

        Property BilledFairMarketValue() As Decimal

        Property BilledAmount() As Decimal

        Property Quantity() As Long

        ''' <summary>
        ''' ParentOrderLineNumber is an Integer while Quantity is a Long and ParentOrderNumber is a
        ''' String, so an order is keyed by a text number plus an integer line.
        ''' </summary>
        Property ParentOrderLineNumber() As Integer

        Property WaitListFlag() As Boolean

        Property RegistrantRelationshipCode() As ICode

        Property RegistrantRelationshipCodeString() As String

        Property RegistrantClassCode() As ICode

        Property RegistrantClassCodeString() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property FundRaisingEventRegistrantInfo() As IFundRaisingEventRegistrant

        ReadOnly Property FundRaisingEventProductInfo() As IFundRaisingEventProduct

        ReadOnly Property FundRaisingFunctionInfo() As IFundRaisingEventMaster

        ReadOnly Property FundRaisingEventInfo() As IFundRaisingEventDetail

        Property ParentOrderNumber() As String

        Property InHonourOf() As String

        Property FundRaisingEventMasterId() As Long

#End Region 'Properties

    End Interface

End Namespace
