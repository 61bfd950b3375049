Namespace Configuration

    ''' <summary>
    ''' Provides services to load a settings configuration.
    ''' </summary>
    Public Class SettingsLoader
        Inherits Loader

        ''' <summary>
        ''' Create a new instance of the <c>SettingsLoader</c> class.
        ''' </summary>
        Public Sub New()
            ' Settings are read without layering across sources.
            _CanLayer = False
        End Sub
    End Class

End Namespace
