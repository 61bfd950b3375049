' Registers and opens the Windows performance counters that measure address validation: a rate
' counter plus an average-time counter with its required base counter. The constructor's order
' matters. Initialize picks the instance name, SetupPerformanceCounters creates the multi-instance
' category if it is absent, and CreateCounters opens writable instances under that name and zeroes
' them. The properties then return live counters for callers to increment.
Namespace Server.Performance.Monitoring
    <System.Serializable()> _
    Public Class AddressValidationPerformanceMonitors
        Implements IMilerelPerformanceCounters

#Region "Constants"
        ''' <summary>
        ''' The category is created only when missing, so a change to the counter list below takes
        ''' effect only after RemovePerformanceCounters deletes the existing category.
        ''' </summary>
        Private Const C_PERFORMANCE_CATEGORY_NAME As String = "Milerel Address Validation Components"
        Private Const C_PERFORMANCE_CATEGORY_HELP_NAME As String = "Performance counters used to measure the performance of address validation within the Milerel Application Server"
        Private Const C_COUNTER_01_NAME As String = "Address Validations Per Second"
        Private Const C_COUNTER_02_NAME As String = "Average Address Validation Execution Time"
        Private Const C_COUNTER_03_NAME As String = "Average Address Validation Execution Time Base"
#End Region

#Region "Private MemberVariables"
        Private _AddressValidationsPerSecond As PerformanceCounter
        Private _AverageAddressValidationsTime As PerformanceCounter
        Private _AverageAddressValidationsTimeBase As PerformanceCounter
        ''' <summary>
        ''' Instance name within the category: the configured service name, or PID: plus the process
        ''' id, such as PID:4120, when that setting is empty or cannot be read.
        ''' </summary>
        Private _EventSourceName As String
#End Region

#Region "Constructor"

        Public Sub New()
            Initialize()
            SetupPerformanceCounters()
            CreateCounters()
        End Sub

        Protected Sub Initialize()
            Try
                _EventSourceName = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("WindowsService.Name")

                If String.IsNullOrEmpty(_EventSourceName) Then _EventSourceName = String.Format("PID:{0}", Process.GetCurrentProcess.Id)

            Catch ex As Exception
                _EventSourceName = String.Format("PID:{0}", Process.GetCurrentProcess.Id)
            End Try
        End Sub

        Public Sub RemovePerformanceCounters() Implements IMilerelPerformanceCounters.RemovePerformanceCounters
            If PerformanceCounterCategory.Exists(C_PERFORMANCE_CATEGORY_NAME) Then PerformanceCounterCategory.Delete(C_PERFORMANCE_CATEGORY_NAME)
        End Sub

        Public Sub SetupPerformanceCounters() Implements IMilerelPerformanceCounters.SetupPerformanceCounters
            If PerformanceCounterCategory.Exists(C_PERFORMANCE_CATEGORY_NAME) = False Then
                Dim ccdc As New CounterCreationDataCollection
                ccdc.Add(New CounterCreationData(C_COUNTER_01_NAME, C_COUNTER_01_NAME, PerformanceCounterType.RateOfCountsPerSecond64))
                ' AverageTimer32 is read together with the AverageBase counter: the displayed
                ' value is this counter's tick change divided by the base's change. For example,
                ' two validations adding 30 ms and 50 ms of ticks here and 1 each to the base show
                ' an average of 40 ms.
                ccdc.Add(New CounterCreationData(C_COUNTER_02_NAME, C_COUNTER_02_NAME, PerformanceCounterType.AverageTimer32))
                ' A base counter must come directly after its average counter in the collection,
                ' so this order is fixed.
                ccdc.Add(New CounterCreationData(C_COUNTER_03_NAME, C_COUNTER_03_NAME, PerformanceCounterType.AverageBase))

                PerformanceCounterCategory.Create(C_PERFORMANCE_CATEGORY_NAME, C_PERFORMANCE_CATEGORY_HELP_NAME, PerformanceCounterCategoryType.MultiInstance, ccdc)
            End If
        End Sub

        Private Sub CreateCounters()
            _AddressValidationsPerSecond = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_01_NAME, _EventSourceName, False)
            _AverageAddressValidationsTime = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_02_NAME, _EventSourceName, False)
            ' Passing False opens each counter for writing, and counters with the same category,
            ' counter and instance name share their values.
            _AverageAddressValidationsTimeBase = New PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_03_NAME, _EventSourceName, False)

            ResetCountersToZero()
        End Sub

        Private Sub ResetCountersToZero()
            ' Zeroing the raw values starts rates and averages fresh, including for an instance
            ' that another monitor with the same name was already writing.
            _AddressValidationsPerSecond.RawValue = 0
            _AverageAddressValidationsTime.RawValue = 0
            _AverageAddressValidationsTimeBase.RawValue = 0
        End Sub

#End Region

#Region "Public Performance Counters"

        Public ReadOnly Property AddressValidationsPerSecond() As PerformanceCounter
            Get
                Return _AddressValidationsPerSecond
            End Get
        End Property

        Public ReadOnly Property AverageAddressValidationsTime() As PerformanceCounter
            Get
                Return _AverageAddressValidationsTime
            End Get
        End Property

        Public ReadOnly Property AverageAddressValidationsTimeBase() As PerformanceCounter
            Get
                Return _AverageAddressValidationsTimeBase
            End Get
        End Property


#End Region

    End Class
End Namespace
