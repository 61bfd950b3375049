' Declares one message text entry, identified by subsystem, numeric MessageId and language, that
' carries the text for that language plus read-only audit fields.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '-----------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationMessageText contains the text of an application message
    ''' in a given language.
    ''' </Summary>
    '-----------------------------------------------------------------------------
    Public Interface IApplicationMessageText
        Inherits IBusinessObject

#Region " Properties "
        '
        Property Subsystem() As String
        ''' <summary>
        ''' MessageId is a Long while Subsystem and Language are strings, and together the three
        ''' form the arguments that IApplicationMessageTextList.Fill takes.
        ''' </summary>
        Property MessageId() As Long
        Property Language() As String
        Property MessageText() As String
        '
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        '
#End Region

    End Interface
End Namespace
