Imports System.Text

Namespace Diagnostics

	''' <summary>
	''' Writes the project's log lines to the standard error stream, with the level, the source class and the time.
	''' </summary>
	Public Class Logger
		Private ReadOnly _name As String

		Public Sub New(ByVal name As String)
			_name = name
		End Sub

		Public Sub [Error](ByVal message As String, ByVal ParamArray parameters As Object())
			Write("ERROR", Nothing, message, parameters)
		End Sub

		Public Sub [Error](ByVal exception As Exception, ByVal message As String, ByVal ParamArray parameters As Object())
			Write("ERROR", exception, message, parameters)
		End Sub

		Public Sub Warn(ByVal message As String, ByVal ParamArray parameters As Object())
			Write("WARN", Nothing, message, parameters)
		End Sub

		Public Sub Debug(ByVal message As String, ByVal ParamArray parameters As Object())
			Write("DEBUG", Nothing, message, parameters)
		End Sub

		Private Sub Write(ByVal level As String, ByVal exception As Exception, ByVal message As String, ByVal parameters As Object())
			Dim text As New StringBuilder()
			text.AppendFormat("{0:yyyy-MM-dd HH:mm:ss.fff} {1} {2}: ", DateTime.Now, level, _name)
			If parameters Is Nothing OrElse parameters.Length = 0 Then
				text.Append(message)
			Else
				text.AppendFormat(message, parameters)
			End If
			If exception IsNot Nothing Then
				text.Append(System.Environment.NewLine)
				DiagnosticsServices.UnwrapExceptionStack(exception, text)
			End If
			Console.Error.WriteLine(text.ToString())
		End Sub
	End Class

	''' <summary>
	''' Hands out a logger named after the class that asks for it.
	''' </summary>
	Public Class LogManager
		Private Sub New()
		End Sub

		''' <summary>
		''' Returns the logger of the class whose method is the given number of frames above this call.
		''' </summary>
		Public Shared Function GetCurrentClassLogger(ByVal skipFrames As Integer) As Logger
			Dim method = New StackFrame(skipFrames + 1, False).GetMethod()
			Return New Logger(If(method Is Nothing OrElse method.DeclaringType Is Nothing, "CALNENIX", method.DeclaringType.FullName))
		End Function
	End Class

End Namespace
