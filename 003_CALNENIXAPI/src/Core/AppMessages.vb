Namespace Core

    ''' <summary>
    ''' The application's messages, by subsystem and number. A message is a format whose {0}, {1}…
    ''' take the parameters; a number with no text gives "Subsystem-Number" followed by the parameters.
    ''' </summary>
    Public NotInheritable Class AppMessages

        Private Shared ReadOnly _Messages As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Private Sub New()
        End Sub

        Public Shared Sub SetMessage(ByVal Subsystem As String, ByVal Number As Integer, ByVal Text As String)
            SyncLock _Messages
                _Messages(Subsystem & ":" & Number.ToString()) = Text
            End SyncLock
        End Sub

        Public Shared Function GetMessage(ByVal Subsystem As String, ByVal Number As Integer, ByVal ParamArray Parameters() As String) As String
            Dim Text As String = Nothing
            SyncLock _Messages
                _Messages.TryGetValue(Subsystem & ":" & Number.ToString(), Text)
            End SyncLock
            If Parameters Is Nothing Then Parameters = New String() {}
            If Text Is Nothing Then
                Return String.Join(" ", New String() {String.Format("{0}-{1}", Subsystem, Number)}.Concat(Parameters).ToArray())
            End If
            Return String.Format(Text, Parameters.Cast(Of Object)().ToArray())
        End Function

    End Class

End Namespace
