' Holds continuing-education credits granted to a customer within an organization: the program,
' related event and CE code (each as ICode and String), the date granted and a Decimal credit
' amount.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerCE
        Inherits IBusinessObject

        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property CEProgram As ICode
        Property CEProgramString As String
        Property RelatedEvent As ICode
        Property RelatedEventString As String
        Property OrganizationId As String
        Property DateGranted As Date
        Property CECode As ICode
        Property CECodeString As String
        Property CECredits As Decimal

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
    End Interface

End Namespace
