' Declares a read-only registrant row for receipt entry. It carries the registrant, event detail,
' team and customer keys, registration data, status and registered-as codes, and walker, team and
' walk names.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRegistrantReceiptEntryView
        Inherits IBusinessObject

#Region " Properties "

        ReadOnly Property FundRaisingEventRegistrantId() As Long

        ReadOnly Property FundRaisingEventDetailId() As Long

        ReadOnly Property MasterCustomerId() As String

        ReadOnly Property FundRaisingEventTeamId() As Long

        ReadOnly Property RegisteredAsCode() As ICode

        ReadOnly Property RegisteredAsCodeString() As String

        ReadOnly Property RegistrationDate() As Date

        ReadOnly Property RegistrantStatusCode() As ICode

        ReadOnly Property RegistrantStatusCodeString() As String

        ReadOnly Property SubCustomerId() As Integer

        ReadOnly Property WalkerName() As String

        ReadOnly Property TeamName() As String

        ReadOnly Property WalkName() As String

        ''' <summary>
        ''' The event type subcode pair is the only settable part of this view; all other properties
        ''' have no setter.
        ''' </summary>
        Property EventTypeSubcode() As ICode

        Property EventTypeSubcodeString() As String
#End Region 'Properties

    End Interface

End Namespace
