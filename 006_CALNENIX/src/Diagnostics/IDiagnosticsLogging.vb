Namespace Diagnostics

  ''' <summary>IDiagnosticsLogging defines the interface for logging capabilities
  ''' provided by CALNENIX Diagnostics.</summary>
  Public Interface IDiagnosticsLogging

    ''' <summary>Logs message with Info level.</summary>
    ''' <example><code>DiagnosticsLogger.Info(DiagnosticsEventCategory.LowLevelRemoting, "Server has been started.")</code></example>
    Sub Info(Category As DiagnosticsEventCategory, Message As String, ByVal ParamArray Parameters() As Object)

    ''' <summary>Logs message with Debug level.</summary>
    Sub Debug(Category As DiagnosticsEventCategory, Message As String, ByVal ParamArray Parameters() As Object)

    ''' <summary>Logs message with WARN level.</summary>
    Sub Warn(Category As DiagnosticsEventCategory, Message As String, ByVal ParamArray Parameters() As Object)

    ''' <summary>Logs message with ERROR level.</summary>
    Sub [Error](Category As DiagnosticsEventCategory, Exception As Exception, Message As String, ByVal ParamArray Parameters() As Object)

    ''' <summary>Logs message with FATAL level.</summary>
    ''' <example><code>
    ''' Catch ex As Exception
    '''  DiagnosticsLogger.Fatal(DiagnosticsEventCategory.LowLevelRemoting, ex, "Server has been stopped. Looks like Firewall blocked operation.")
    ''' End Try
    ''' </code></example>
    Sub Fatal(Category As DiagnosticsEventCategory, Exception As Exception, Message As String, ByVal ParamArray Parameters() As Object)

  End Interface

End Namespace
