Namespace Enumerations.UserInterface
    ''' <summary>
    ''' Which windows SubRoutines.ApplicationMouseCursor changes the cursor of.
    ''' </summary>
    Public Enum ScreenCursorStyle
        ActiveWindow
        ApplicationWindow
    End Enum
End Namespace
