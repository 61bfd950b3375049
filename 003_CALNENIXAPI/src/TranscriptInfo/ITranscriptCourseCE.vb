' Declares a record that holds the CE credits one course grants for one credit type, plus a typed
' collection. The collection's Fill takes the organization pair, the course code and the credit
' type code.
Imports CALNENIX.API.Core


Namespace TranscriptInfo
    Public Interface ITranscriptCourseCE
        Inherits IBusinessObject
        Property OrganizationId As String
        Property OrganizationUnitId As String
        ''' <summary>
        ''' Unlike ITranscriptCourse, where CourseCode is a plain String, here the course is an
        ''' ICode with a String partner.
        ''' </summary>
        Property CourseCode As ICode
        Property CourseCodeString As String
        Property CECreditTypeCode As ICode
        Property CECreditTypeCodeString As String
        ''' <summary>
        ''' Credits are Decimal, so fractional amounts such as 1.5 are held exactly.
        ''' </summary>
        Property CECredits As Decimal

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

    End Interface

    Public Interface ITranscriptCourseCEs
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptCourseCE

        Function CreateNew() As ITranscriptCourseCE
        Function AddNew() As ITranscriptCourseCE
        Overloads Function Add(ByVal Item As ITranscriptCourseCE) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptCourseCE)

        Overloads Sub Fill(
            ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String,
            ByVal CourseCode As String,
            ByVal CECreditTypeCode As String
        )

    End Interface

End Namespace
