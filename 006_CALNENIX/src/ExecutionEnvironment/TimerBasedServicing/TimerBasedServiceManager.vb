Imports System.Threading
Imports CALNENIX.Diagnostics

Namespace ExecutionEnvironment.TimerBasedServicing
	''' <summary>
	''' Implements a very simple way to organize service invocations by means
	''' of the Timer callback methods.
	''' </summary>
	Public Class TimerBasedServiceManager

		''' <summary>
		''' Initializes the instance and starts the timer.
		''' </summary>
		''' <param name="serviceName">The name of the service managed by the current instance.</param>
		''' <param name="state">The state of the timer callback.</param>
		''' <param name="timerCallback">The timer callback to be executed.</param>
		''' <param name="invocationIntervalInMilliseconds">The interval between callback executions.</param>
		Public Sub New(ByVal serviceName As String, ByVal state As Object, ByVal timerCallback As TimerCallback, ByVal invocationIntervalInMilliseconds As Integer)
			Me._serviceName = serviceName
			Me._clientStateObject = state
			Me._clientTimerCallback = timerCallback

			' The due time and the period are both the interval, so the first run comes one
			' interval after construction, not at once. The timer is kept in a field because a
			' System.Threading.Timer with no reference left can be collected and stop firing.
			Me._timer = New Timer(AddressOf ItIsTimeToProcess, Nothing, invocationIntervalInMilliseconds, invocationIntervalInMilliseconds)
		End Sub

		Private _serviceName As String
		Private _clientTimerCallback As TimerCallback
		Private _clientStateObject As Object

		Private _timer As Timer

		Public ReadOnly Property SyncRoot() As Object
			<DebuggerStepThrough()> _
			Get

				' The instance itself is the lock, so any outside code that locks this object also
				' blocks the overlap check.
				Return Me

			End Get
		End Property

		Private _val_ProcessIsInProgress As Boolean = False
		''' <summary>
		''' Signals that the particular work item is launched and not yet completed.
		''' </summary>
		Private Property ProcessIsInProgress() As Boolean
			<DebuggerStepThrough()> _
			Get
				' Monitor locks are re-entrant, so reading this inside the SyncLock of
				' ItIsTimeToProcess does not deadlock.
				SyncLock Me.SyncRoot
					Return Me._val_ProcessIsInProgress
				End SyncLock
			End Get
			<DebuggerStepThrough()> _
			Set(ByVal Value As Boolean)
				SyncLock Me.SyncRoot
					Me._val_ProcessIsInProgress = Value
				End SyncLock
			End Set
		End Property

		''' <summary>
		''' Handles timer callbacks.
		''' </summary>
		''' <param name="state">The callback state.</param>
		Private Sub ItIsTimeToProcess(ByVal state As Object)
			Try
				' lock the critical section
				SyncLock Me.SyncRoot
					' The check and the set share one lock, so two timer ticks cannot both queue
					' the work. A tick that arrives while a run is active is skipped and logged,
					' not deferred.
					If Me.ProcessIsInProgress Then
						DiagnosticsServices.DiagnosticsLogging.Warn(DiagnosticsEventCategory.GenericTracing, "Timer-based Service Manager cannot kick off service ""{0}"" because it is already in progress. This behavior can be caused by various reasons including unexpected long-term processing, deadlocks and problems with network connectivity.", Me._serviceName)
					Else
						' The flag is set before queuing, so a tick that comes before the work
						' item starts still sees it busy.
						Me.ProcessIsInProgress = True

						' delegate the work to another thread
						System.Threading.ThreadPool.QueueUserWorkItem(AddressOf Me.Process, Nothing)

						DiagnosticsServices.DiagnosticsLogging.Debug(DiagnosticsEventCategory.GenericTracing, "Timer-based service manager has scheduled ""{0}"" for execution.", Me._serviceName)
					End If
				End SyncLock
			Catch ex As Exception
				' Exceptions stop here because an exception leaving a timer callback on a pool
				' thread would end the process.
				DiagnosticsServices.DiagnosticsLogging.[Error](DiagnosticsEventCategory.GenericTracing, ex, "Timer-based Service Manager cannot schedule service ""{0}"" for execution.", Me._serviceName)
			End Try
		End Sub

		''' <summary>
		''' A callback to be executed by pool thread.
		''' </summary>
		''' <param name="state">The work item state.</param>
		Private Sub Process(ByVal state As Object)
			Try
				Me._clientTimerCallback.Invoke(Me._clientStateObject)
			Catch ex As Exception
				DiagnosticsServices.DiagnosticsLogging.[Error](DiagnosticsEventCategory.GenericTracing, ex, "Timer-based Service Manager's work-item belonging to service {0} failed.", Me._serviceName)
				' This skips the success message; the Finally still clears the flag.
				Return
			Finally
				' Cleared in Finally so a failing callback does not block every later tick.
				Me.ProcessIsInProgress = False
			End Try

			DiagnosticsServices.DiagnosticsLogging.Debug(DiagnosticsEventCategory.GenericTracing, "Timer-based Service Manager's work-item belonging to service {0} completed successfully.", Me._serviceName)
		End Sub
	End Class
End Namespace
