' Exposes the native gdi32 DeleteObject, which frees a GDI handle and reports success; the class
' cannot be instantiated.
Imports System.Runtime.InteropServices

Namespace WindowsSecurityIntegration

  Public NotInheritable Class GDI32

    <DllImport("gdi32.dll")>
    Public Shared Function DeleteObject(ByVal hObject As IntPtr) As Boolean
    End Function

    ' this class cannot be instantiated
    Private Sub New()
    End Sub

  End Class

End Namespace
