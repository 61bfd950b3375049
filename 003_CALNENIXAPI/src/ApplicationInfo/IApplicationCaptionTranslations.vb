' Declares the typed collection of caption translations.
Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationCaptionTranslations
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationCaptionTranslation
        Function CreateNew() As IApplicationCaptionTranslation
        Function AddNew() As IApplicationCaptionTranslation
        Function Add(ByVal Item As IApplicationCaptionTranslation) As Integer
        Sub Remove(ByVal Item As IApplicationCaptionTranslation)
        ''' <summary>
        ''' Language is passed as a String, while each translation exposes it both as the ICode
        ''' Language and as LanguageString.
        ''' </summary>
        Sub Fill(ByVal EnglishCaption As String, ByVal Language As String)
    End Interface
End Namespace
