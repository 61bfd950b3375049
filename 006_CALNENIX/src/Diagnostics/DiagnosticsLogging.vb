
Namespace Diagnostics
	''' <summary>
	''' Implements a default logging infrastructure for the project.
	''' </summary>
	Public Class DiagnosticsLogging
		Implements IDiagnosticsLogging
		#Region "IDiagnosticsLogging Members"
		''' <summary>
		''' Log the ERROR level message.
		''' </summary>
		''' <param name="category">The category of logging.</param>
		''' <param name="exception">The exception.</param>
		''' <param name="message">The text.</param>
		''' <param name="parameters">The message parameters.</param>
		Public Sub [Error](ByVal category As DiagnosticsEventCategory, ByVal exception As Exception, ByVal message As String, ByVal ParamArray parameters As Object()) Implements IDiagnosticsLogging.[Error]
			' The parameters are format arguments, with or without an exception.
			If exception Is Nothing Then
				DiagnosticsServices.Logger.[Error](message, parameters)
			Else
				DiagnosticsServices.Logger.[Error](exception, message, parameters)
			End If
		End Sub

		''' <summary>
		''' Log the FATAL level message.
		''' </summary>
		''' <param name="category">The category of logging.</param>
		''' <param name="exception">The exception.</param>
		''' <param name="message">The text.</param>
		''' <param name="parameters">The message parameters.</param>
		Public Sub Fatal(ByVal category As DiagnosticsEventCategory, ByVal exception As Exception, ByVal message As String, ByVal ParamArray parameters As Object()) Implements IDiagnosticsLogging.Fatal
			' Fatal messages are written at the logger's Error level, with the same exception
			' branching as Error.
			If exception Is Nothing Then
				DiagnosticsServices.Logger.[Error](message, parameters)
			Else
				DiagnosticsServices.Logger.[Error](exception, message, parameters)
			End If
		End Sub

		''' <summary>
		''' Log the INFO level message.
		''' </summary>
		''' <param name="category">The category of logging.</param>
		''' <param name="message">The text.</param>
		''' <param name="parameters">The message parameters.</param>
		Public Sub Info(ByVal category As DiagnosticsEventCategory, ByVal message As String, ByVal ParamArray parameters As Object()) Implements IDiagnosticsLogging.Info
			' Info messages are written at the logger's Warn level.
			DiagnosticsServices.Logger.Warn(message, parameters)
		End Sub

		''' <summary>
		''' Log the DEBUG level message.
		''' </summary>
		''' <param name="category">The category of logging.</param>
		''' <param name="message">The text.</param>
		''' <param name="parameters">The message parameters.</param>
		Public Sub Debug(ByVal category As DiagnosticsEventCategory, ByVal message As String, ByVal ParamArray parameters As Object()) Implements IDiagnosticsLogging.Debug
			' Every method fetches the logger through DiagnosticsServices.Logger at call time, so
			' no logger is held by this class.
			DiagnosticsServices.Logger.Debug(message, parameters)
		End Sub

		''' <summary>
		''' Log the WARN level message.
		''' </summary>
		''' <param name="category">The category of logging.</param>
		''' <param name="message">The text.</param>
		''' <param name="parameters">The message parameters.</param>
		Public Sub Warn(ByVal category As DiagnosticsEventCategory, ByVal message As String, ByVal ParamArray parameters As Object()) Implements IDiagnosticsLogging.Warn
			DiagnosticsServices.Logger.Warn(message, parameters)
		End Sub

		#End Region
	End Class
End Namespace
