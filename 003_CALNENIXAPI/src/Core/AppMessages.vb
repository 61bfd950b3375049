Namespace Core

    ''' <summary>
    ''' The application's messages, by subsystem and number. No message catalogue ships with the
    ''' program, so a message reads "Subsystem-Number" followed by its parameters.
    ''' </summary>
    Public NotInheritable Class AppMessages

        Private Sub New()
        End Sub

        Public Shared Function GetMessage(ByVal Subsystem As String, ByVal Number As Integer, ByVal ParamArray Parameters() As String) As String
            If Parameters Is Nothing Then Parameters = New String() {}
            Return String.Join(" ", New String() {String.Format("{0}-{1}", Subsystem, Number)}.Concat(Parameters).ToArray())
        End Function

    End Class

End Namespace
