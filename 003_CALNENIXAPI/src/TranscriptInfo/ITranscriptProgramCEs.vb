' Declares a program's CE credit rule and its collection. Each rule pairs a credit type with a
' Decimal allowance and a credit method, and ProgramInfo leads back to the owning
' ITranscriptProgram.
Imports CALNENIX.API.Core

Namespace TranscriptInfo

    Public Interface ITranscriptProgramCE
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String

        ''' <summary>
        ''' ProgramId is an ICode with a string form here, whereas ITranscriptProgram keeps its
        ''' ProgramId as a plain String.
        ''' </summary>
        Property ProgramId() As ICode
        Property ProgramIdString() As String

        Property CECreditTypeCode() As ICode
        Property CECreditTypeCodeString() As String

        ''' <summary>
        ''' Decimal keeps fractional allowances such as 0.5 exact.
        ''' </summary>
        Property CECreditsAllowed() As Decimal

        Property CreditMethodCode() As ICode
        Property CreditMethodCodeString() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property ProgramInfo() As ITranscriptProgram

    End Interface

    Public Interface ITranscriptProgramCEs
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptProgramCE

        Overloads Function CreateNew() As ITranscriptProgramCE
        Overloads Function AddNew() As ITranscriptProgramCE
        Overloads Function Add(ByVal Item As ITranscriptProgramCE) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptProgramCE)

        ''' <summary>
        ''' Fill adds a credit type code to the three program key values that
        ''' ITranscriptPrograms.Fill takes.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ProgramId As String, ByVal CECreditTypeCode As String)
    End Interface

End Namespace
