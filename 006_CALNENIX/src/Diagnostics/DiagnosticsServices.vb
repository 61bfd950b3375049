Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions
Imports System.Text

Namespace Diagnostics
	''' <summary>
	''' Provides support for logging and tracing adopted by the project.
	''' </summary>
	Public Class DiagnosticsServices

		''' <summary>
		''' Returns the logger for the method calling this property.
		''' </summary>
		Public Shared ReadOnly Property Logger() As Logger
			Get
				' This is not cached; every access asks LogManager again.
				Return LogManager.GetCurrentClassLogger(2)
			End Get
		End Property

		Private Shared _val_DiagnosticsLogging As IDiagnosticsLogging
		''' <summary>
		''' Provides the access to the diagnostics logging infrustructure.
		''' </summary>
		Public Shared ReadOnly Property DiagnosticsLogging() As IDiagnosticsLogging
			<DebuggerStepThrough()> _
			Get

				' Creation happens inside the shared lock, so concurrent first callers all get the
				' same instance.
				SyncLock SyncRoot
					If _val_DiagnosticsLogging Is Nothing Then
						_val_DiagnosticsLogging = New DiagnosticsLogging()
					End If

					Return _val_DiagnosticsLogging
				End SyncLock

			End Get
		End Property

		Private Shared _val_SyncRoot As New Object
		''' <summary>
		''' Provides the synchronization root for locking a code.
		''' </summary>
		Public Shared ReadOnly Property SyncRoot() As Object
			Get
				Return _val_SyncRoot
			End Get
		End Property

		''' <summary>
		''' Unwraps the stack trace.
		''' </summary>
		''' <param name="ex">The exception to be unwrapped.</param>
		''' <param name="stringBuilder">The string builder for result accumulation.</param>
		Public Shared Sub UnwrapExceptionStack(ByVal ex As Exception, _
			ByVal stringBuilder As StringBuilder)
			' the exception to unwrap
			Dim cex As Exception = ex

			' Each inner exception is indented four spaces more than the one before it: the outer
			' one gets 4, its inner 8, the next 12.
			Dim currentDepth As Integer = 4

			' The loop follows InnerException until it is Nothing. A Nothing argument appends
			' nothing.
			While Not (cex Is Nothing)
				' add the padding
				stringBuilder.Append(New [String](" "c, currentDepth))

				' add the exception information
				stringBuilder.AppendFormat("Exception '{0}' with message '{1}'", _
						cex.GetType().FullName, cex.Message)
				' add the splitter
				stringBuilder.Append(System.[Environment].NewLine)

				' Each stack frame line gets the same indent as its exception header.
				For Each s As String In Regex.Split(If(cex.StackTrace, String.Empty), Environment.NewLine)
					' add the padding
					stringBuilder.Append(New [String](" "c, currentDepth))
					stringBuilder.Append(s)
					' add the splitter
					stringBuilder.Append(System.[Environment].NewLine)
				Next s

				' get the inner exception
				cex = cex.InnerException

				currentDepth += 4
			End While
		End Sub
	End Class
End Namespace
