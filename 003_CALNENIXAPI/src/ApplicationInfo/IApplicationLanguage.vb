' Declares one language the application can use, keyed by a Language code, with a display name, an
' active flag and read-only audit fields. It links the language to the caption translations,
' message texts, quick help entries and security users tied to it.
Imports CALNENIX.API.Core
Imports CALNENIX.API.SecurityInfo
Namespace ApplicationInfo
    '------------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationLanguage represents a language supported by the application.
    ''' </Summary>
    '------------------------------------------------------------------------------
    Public Interface IApplicationLanguage
        Inherits IBusinessObject

#Region " Properties "

        Property Language() As String
        Property LanguageName() As String
        Property ActiveFlag() As Boolean
        '
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ''' <summary>
        ''' ConcurrencyId is read-only, like the other audit fields, so it is set by the
        ''' implementation and never by the caller.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As Long
        '
#End Region

#Region " Objects "

        ReadOnly Property CaptionTranslations() As IApplicationCaptionTranslations
        ReadOnly Property MessageTextList() As IApplicationMessageTextList
        ReadOnly Property QuickHelpList() As IApplicationQuickHelpList
        ReadOnly Property SecurityUsers() As ISecurityUsers

#End Region

    End Interface
End Namespace
