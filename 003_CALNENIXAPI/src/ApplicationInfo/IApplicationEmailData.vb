' Declares a typed list of stored email records and the record itself. A record holds
' organization, unit, subsystem, event code, from/to/cc/bcc addresses, subject, body and sent
' date, with only AddedBy and AddedOn as audit fields.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationEmailDataList
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Int32) As IApplicationEmailData
        Overloads Function CreateNew() As IApplicationEmailData
        Shadows Function AddNew() As IApplicationEmailData
        Function Add(ByVal Item As IApplicationEmailData) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEmailData)
        Overloads Sub Fill(ByVal ApplicationEmailDataId As Long)
    End Interface

    Public Interface IApplicationEmailData
        Inherits IBusinessObject

        ''' <summary>
        ''' ApplicationEmailDataId is settable rather than read-only, and the record declares no
        ''' ChangedBy, ChangedOn or ConcurrencyId.
        ''' </summary>
        Property ApplicationEmailDataId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property Subsystem As String
        Property EventCode As ICode
        Property EventCodeString As String
        Property EmailFromAddress As String
        Property EmailToAddress As String
        Property EmailCCAddress As String
        Property EmailBccAddress As String
        Property EmailSubject As String
        Property EmailBody As String
        Property EmailSentDate As Date

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime


    End Interface

End Namespace
