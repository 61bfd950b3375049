Namespace Configuration

    ''' <summary>
    ''' Provides services to load a stylesheet configuration.
    ''' </summary>
    Public Class StylesheetLoader
        Inherits Loader

        ''' <summary>
        ''' Create a new instance of the <c>StylesheetLoader</c> class.
        ''' </summary>
        Sub New()
            ' Stylesheets are neither layered nor given a source URI attribute.
            _CanLayer = False
            _AddSourceURIAttribute = False
        End Sub

    End Class

End Namespace
