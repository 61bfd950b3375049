Imports CALNENIX.API.Core
Namespace ApplicationInfo

    ''' <summary>
    ''' One translation of an English caption into a language. Language is an ICode, with
    ''' LanguageString as its text twin.
    ''' </summary>
    Public Interface IApplicationCaptionTranslation
        Inherits IBusinessObject
        ''' <summary>
        ''' EnglishCaption and the language are the two values IApplicationCaptionTranslations.Fill
        ''' selects by.
        ''' </summary>
        Property EnglishCaption As String

        Property TranslatedCaption As String

        Property Language As Core.ICode
        Property LanguageString As String


        ''' <summary>
        ''' Gets the user id that added the ApplicationCaptionTranslation record
        ''' </summary>
        ReadOnly Property AddedBy As String

        ''' <summary>
        ''' Gets the system datestamp when the ApplicationCaptionTranslation record was added 
        ''' </summary>
        ReadOnly Property AddedOn As Date

        ''' <summary>
        ''' Gets the user id that last modified the ApplicationCaptionTranslation record
        ''' </summary>
        ReadOnly Property ChangedBy As String

        ''' <summary>
        ''' Gets the system datestamp when the ApplicationCaptionTranslation record was last modified
        ''' </summary>
        ReadOnly Property ChangedOn As Date

        ''' <summary>
        ''' Gets the concurrency id.
        ''' </summary>
        ReadOnly Property ConcurrencyId As Long

    End Interface
End Namespace
