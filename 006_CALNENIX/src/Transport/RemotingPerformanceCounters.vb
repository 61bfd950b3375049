' Registers a multi-instance performance counter category with ten counters for remoting requests
' and responses, covering all requests, encrypted, compressed and public key requests, each as a
' running total and as a per-second rate. The constructor first makes sure the category exists and
' only then opens every counter as a writable instance, because opening a counter in a missing
' category fails. CloseCounters undoes the per-instance part, while RemovePerformanceCounters
' deletes the whole category for every process on the machine. The Friend properties give code in
' the same assembly access to the counter objects.
Imports System.Diagnostics
Imports CALNENIX.Remoting

Namespace Transport
    <Serializable()> _
    Public Class RemotingPerformanceCounters

#Region "Declarations"
        ''' <summary>
        ''' These five counters are NumberOfItems32, so a monitor shows their raw value as it
        ''' stands.
        ''' </summary>
        Private _TotalRequests As PerformanceCounter
        Private _TotalResponses As PerformanceCounter
        Private _EncryptedRequests As PerformanceCounter
        Private _CompressedRequests As PerformanceCounter
        Private _TotalPublicKeyRequests As PerformanceCounter

        ''' <summary>
        ''' These five are RateOfCountsPerSecond32: a monitor shows the change in raw value between
        ''' two samples divided by the seconds between them. For example, a raw value that goes from
        ''' 100 to 150 over 5 seconds shows as 10, so callers only increment and never compute the
        ''' rate.
        ''' </summary>
        Private _TotalRequestsPerSecond As PerformanceCounter
        Private _TotalResponsesPerSecond As PerformanceCounter
        Private _EncryptedRequestsPerSecond As PerformanceCounter
        Private _CompressedRequestsPerSecond As PerformanceCounter
        Private _PublicKeyRequestsPerSecond As PerformanceCounter

        ''' <summary>
        ''' The same name is used by Exists, Create, Delete and every counter constructor, so
        ''' renaming it leaves the old category registered wherever it was created.
        ''' </summary>
        Private Const C_PERFORMANCE_CATEGORY_NAME As String = "Milerel Application Server"
        Private Const C_PERFORMANCE_CATEGORY_HELP_NAME As String = "Milerel Application Server Counters"

        ''' <summary>
        ''' Each name serves as both counter name and help text. The names must match between
        ''' SetupPerformanceCounters and CreateCounters. A counter added here is not added to a
        ''' category that already exists, because that category is never recreated, so opening the
        ''' new counter would fail there.
        ''' </summary>
        Private Const C_COUNTER_01_NAME As String = "Total Remoting Requests"
        Private Const C_COUNTER_02_NAME As String = "Total Encrypted Requests"
        Private Const C_COUNTER_03_NAME As String = "Total Compressed Requests"
        Private Const C_COUNTER_04_NAME As String = "Remoting Requests Per Second"
        Private Const C_COUNTER_05_NAME As String = "Encrypted Requests Per Second"
        Private Const C_COUNTER_06_NAME As String = "Compressed Requests Per Second"
        Private Const C_COUNTER_07_NAME As String = "Total Public Key Requests"
        Private Const C_COUNTER_08_NAME As String = "Public Key Requests Per Second"
        Private Const C_COUNTER_09_NAME As String = "Total Remoting Responses"
        Private Const C_COUNTER_10_NAME As String = "Remoting Responses per Second"

#End Region

        ''' <summary>
        ''' Setup must run before CreateCounters, since the counters open against the category that
        ''' Setup creates.
        ''' </summary>
        Public Sub New()
            SetupPerformanceCounters()
            CreateCounters()
        End Sub

#Region "Performance Counter Properties"

        ''' <summary>
        ''' Each property returns the live counter field set in the constructor, so changes made
        ''' through it reach the shared instance directly.
        ''' </summary>
        Friend ReadOnly Property TotalRequests() As PerformanceCounter
            Get
                Return _TotalRequests
            End Get
        End Property

        Friend ReadOnly Property EncryptedRequests() As PerformanceCounter
            Get
                Return _EncryptedRequests
            End Get
        End Property

        Friend ReadOnly Property CompressedRequests() As PerformanceCounter
            Get
                Return _CompressedRequests
            End Get
        End Property

        Friend ReadOnly Property TotalRequestsPerSecond() As PerformanceCounter
            Get
                Return _TotalRequestsPerSecond
            End Get
        End Property

        Friend ReadOnly Property EncryptedRequestsPerSecond() As PerformanceCounter
            Get
                Return _EncryptedRequestsPerSecond
            End Get
        End Property

        Friend ReadOnly Property CompressedRequestsPerSecond() As PerformanceCounter
            Get
                Return _CompressedRequestsPerSecond
            End Get
        End Property

        Friend ReadOnly Property TotalPublicKeyRequests() As PerformanceCounter
            Get
                Return _TotalPublicKeyRequests
            End Get
        End Property

        Friend ReadOnly Property PublicKeyRequestsPerSecond() As PerformanceCounter
            Get
                Return _PublicKeyRequestsPerSecond
            End Get
        End Property

        Friend ReadOnly Property TotalResponses() As PerformanceCounter
            Get
                Return _TotalResponses
            End Get
        End Property

        Friend ReadOnly Property TotalResponsesPerSecond() As PerformanceCounter
            Get
                Return _TotalResponsesPerSecond
            End Get
        End Property

#End Region

        Public Sub RemovePerformanceCounters()
            ' Checking first keeps Delete from throwing when the category is absent. Deleting
            ' affects all instances, including ones other processes are writing.
            If PerformanceCounterCategory.Exists(C_PERFORMANCE_CATEGORY_NAME) Then
                PerformanceCounterCategory.Delete(C_PERFORMANCE_CATEGORY_NAME)
            End If
        End Sub

        ''' <summary>
        ''' Creates the performance counters, if it does not exists.
        ''' If exist, then assume it was added from another app domin.
        ''' </summary>
        Public Sub SetupPerformanceCounters()
            ' An existing category is reused as is, whoever created it. Its counter set is not
            ' compared with the ten defined here.
            If Not PerformanceCounterCategory.Exists(C_PERFORMANCE_CATEGORY_NAME) Then

                Dim counterDataCollection = New CounterCreationDataCollection
                With counterDataCollection
                    .Add(New CounterCreationData(C_COUNTER_01_NAME, C_COUNTER_01_NAME, PerformanceCounterType.NumberOfItems32))
                    .Add(New CounterCreationData(C_COUNTER_02_NAME, C_COUNTER_02_NAME, PerformanceCounterType.NumberOfItems32))
                    .Add(New CounterCreationData(C_COUNTER_03_NAME, C_COUNTER_03_NAME, PerformanceCounterType.NumberOfItems32))
                    .Add(New CounterCreationData(C_COUNTER_04_NAME, C_COUNTER_04_NAME, PerformanceCounterType.RateOfCountsPerSecond32))
                    .Add(New CounterCreationData(C_COUNTER_05_NAME, C_COUNTER_05_NAME, PerformanceCounterType.RateOfCountsPerSecond32))
                    .Add(New CounterCreationData(C_COUNTER_06_NAME, C_COUNTER_06_NAME, PerformanceCounterType.RateOfCountsPerSecond32))
                    .Add(New CounterCreationData(C_COUNTER_07_NAME, C_COUNTER_07_NAME, PerformanceCounterType.NumberOfItems32))
                    .Add(New CounterCreationData(C_COUNTER_08_NAME, C_COUNTER_08_NAME, PerformanceCounterType.RateOfCountsPerSecond32))
                    .Add(New CounterCreationData(C_COUNTER_09_NAME, C_COUNTER_09_NAME, PerformanceCounterType.NumberOfItems32))
                    .Add(New CounterCreationData(C_COUNTER_10_NAME, C_COUNTER_10_NAME, PerformanceCounterType.RateOfCountsPerSecond32))
                End With

                ' MultiInstance means every counter must be opened with an instance name, which
                ' CreateCounters supplies.
                PerformanceCounterCategory.Create(C_PERFORMANCE_CATEGORY_NAME, C_PERFORMANCE_CATEGORY_HELP_NAME, PerformanceCounterCategoryType.MultiInstance, counterDataCollection)
            End If
        End Sub

        ''' <summary>
        ''' Removes this instance's data so monitors stop showing it, then releases each handle. The
        ''' fields are only assigned in the constructor, so they are set for any constructed object.
        ''' </summary>
        Public Sub CloseCounters()
            _TotalRequests.RemoveInstance()
            _TotalResponses.RemoveInstance()
            _EncryptedRequests.RemoveInstance()
            _CompressedRequests.RemoveInstance()
            _TotalRequestsPerSecond.RemoveInstance()
            _TotalResponsesPerSecond.RemoveInstance()
            _EncryptedRequestsPerSecond.RemoveInstance()
            _CompressedRequestsPerSecond.RemoveInstance()
            _TotalPublicKeyRequests.RemoveInstance()
            _PublicKeyRequestsPerSecond.RemoveInstance()
            ' Close runs after all RemoveInstance calls, so each counter is still open when its
            ' instance is removed.
            For Each counter As PerformanceCounter In New PerformanceCounter() {_TotalRequests, _TotalResponses, _EncryptedRequests, _CompressedRequests, _TotalRequestsPerSecond, _TotalResponsesPerSecond, _EncryptedRequestsPerSecond, _CompressedRequestsPerSecond, _TotalPublicKeyRequests, _PublicKeyRequestsPerSecond}
                counter.Close()
            Next
        End Sub

        Private Sub CreateCounters()
            ' Passing False for readOnly makes the counters writable. All ten share
            ' Globals.EventSourceName as the instance name, so anything else that opens the same
            ' name writes to the same values.
            _TotalRequests = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_01_NAME, Globals.EventSourceName, False)
            _EncryptedRequests = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_02_NAME, Globals.EventSourceName, False)
            _CompressedRequests = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_03_NAME, Globals.EventSourceName, False)
            _TotalRequestsPerSecond = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_04_NAME, Globals.EventSourceName, False)
            _EncryptedRequestsPerSecond = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_05_NAME, Globals.EventSourceName, False)
            _CompressedRequestsPerSecond = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_06_NAME, Globals.EventSourceName, False)
            _TotalPublicKeyRequests = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_07_NAME, Globals.EventSourceName, False)
            _PublicKeyRequestsPerSecond = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_08_NAME, Globals.EventSourceName, False)
            _TotalResponses = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_09_NAME, Globals.EventSourceName, False)
            _TotalResponsesPerSecond = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_10_NAME, Globals.EventSourceName, False)
            ' Zeroing right after opening makes sure an instance left over from an earlier run
            ' with the same name does not carry stale numbers.
            ResetCountersToZero()
        End Sub

        ''' <summary>
        ''' Setting RawValue writes the value outright rather than adding to it. On the rate
        ''' counters this also resets the baseline the next per-second sample is measured from.
        ''' </summary>
        Private Sub ResetCountersToZero()
            _TotalRequests.RawValue = 0
            _TotalResponses.RawValue = 0
            _EncryptedRequests.RawValue = 0
            _CompressedRequests.RawValue = 0
            _TotalRequestsPerSecond.RawValue = 0
            _TotalResponsesPerSecond.RawValue = 0
            _EncryptedRequestsPerSecond.RawValue = 0
            _CompressedRequestsPerSecond.RawValue = 0
            _TotalPublicKeyRequests.RawValue = 0
            _PublicKeyRequestsPerSecond.RawValue = 0
        End Sub

    End Class
End Namespace
