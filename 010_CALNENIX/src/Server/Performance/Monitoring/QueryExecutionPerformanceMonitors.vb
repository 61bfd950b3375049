Namespace Server.Performance.Monitoring
''' <summary>
''' Registers and writes the query counters in one multi-instance category, and names this process's
''' instance after the configured service name. Constructing it creates the category if it is
''' absent, opens all sixteen counters writable and sets them to zero. The first construction on a
''' machine therefore needs the rights Windows requires to create a performance category.
''' </summary>
<Serializable()> Public Class QueryExecutionPerformanceMonitors
    Implements IMilerelPerformanceCounters

#Region "Constant Declaration"
    ''' <summary>
    ''' Every process using this class shares this category name. QueryPerformanceLogging writes its
    ''' event-log entries under a source with the same text.
    ''' </summary>
    Private Const C_PERFORMANCE_CATEGORY_NAME As String = "Milerel Data Access Components"
    Private Const C_PERFORMANCE_CATEGORY_HELP_NAME As String = "Performance counters used to measure the performance of database queries from the Milerel Application Server to the Milerel Database"
    Private Const C_COUNTER_01_NAME As String = "Select Queries Per Second"
    Private Const C_COUNTER_02_NAME As String = "Insert Queries Per Second"
    Private Const C_COUNTER_03_NAME As String = "Update Queries Per Second"
    Private Const C_COUNTER_04_NAME As String = "Delete Queries Per Second"
    Private Const C_COUNTER_05_NAME As String = "Stored Procedures Per Second"
    Private Const C_COUNTER_06_NAME As String = "Average Select Query Execution Time"
    Private Const C_COUNTER_07_NAME As String = "Average Select Query Execution Time Base"
    Private Const C_COUNTER_08_NAME As String = "Average Insert Query Execution Time"
    Private Const C_COUNTER_09_NAME As String = "Average Insert Query Execution Time Base"
    Private Const C_COUNTER_10_NAME As String = "Average Update Query Execution Time"
    Private Const C_COUNTER_11_NAME As String = "Average Update Query Execution Time Base"
    Private Const C_COUNTER_12_NAME As String = "Average Delete Query Execution Time"
    Private Const C_COUNTER_13_NAME As String = "Average Delete Query Execution Time Base"
    Private Const C_COUNTER_14_NAME As String = "Average Stored Procedure Execution Time"
    Private Const C_COUNTER_15_NAME As String = "Average Stored Procedure Execution Time Base"
    Private Const C_COUNTER_01_HELPTEXT As String = "Number of select queries executed per second"
    Private Const C_COUNTER_02_HELPTEXT As String = "Number of insert queries executed per second"
    Private Const C_COUNTER_03_HELPTEXT As String = "Number of update queries executed per second"
    Private Const C_COUNTER_04_HELPTEXT As String = "Number of delete queries executed per second"
    Private Const C_COUNTER_05_HELPTEXT As String = "Number of stored procedures executed per second"
    Private Const C_COUNTER_06_HELPTEXT As String = "Average execution time for a select query"
    Private Const C_COUNTER_07_HELPTEXT As String = "Average execution time for a select query base"
    Private Const C_COUNTER_08_HELPTEXT As String = "Average execution time for an insert query"
    Private Const C_COUNTER_09_HELPTEXT As String = "Average execution time for an insert query base"
    Private Const C_COUNTER_10_HELPTEXT As String = "Average execution time for an update query"
    Private Const C_COUNTER_11_HELPTEXT As String = "Average execution time for an update query base"
    Private Const C_COUNTER_12_HELPTEXT As String = "Average execution time for a delete query"
    Private Const C_COUNTER_13_HELPTEXT As String = "Average execution time for a delete query base"
    Private Const C_COUNTER_14_HELPTEXT As String = "Average execution time for a stored procedure"
    Private Const C_COUNTER_15_HELPTEXT As String = "Average execution time for a stored procedure base"
    Private Const C_COUNTER_16_NAME As String = "Queries Without Where Clause"
    Private Const C_COUNTER_16_HELPTEXT As String = "Number of select queries without where clause executed"
#End Region
#Region "Private member declarations."
    Private _SelectQueriesPerSecond As System.Diagnostics.PerformanceCounter
    Private _InsertQueriesPerSecond As System.Diagnostics.PerformanceCounter
    Private _UpdateQueriesPerSecond As System.Diagnostics.PerformanceCounter
    Private _DeleteQueriesPerSecond As System.Diagnostics.PerformanceCounter
    Private _StoredProceduresPerSecond As System.Diagnostics.PerformanceCounter
    Private _SelectQueryAverageTime As System.Diagnostics.PerformanceCounter
    Private _InsertQueryAverageTime As System.Diagnostics.PerformanceCounter
    Private _UpdateQueryAverageTime As System.Diagnostics.PerformanceCounter
    Private _DeleteQueryAverageTime As System.Diagnostics.PerformanceCounter
    Private _StoredProcedureAverageTime As System.Diagnostics.PerformanceCounter
    Private _SelectQueryAverageTimeBase As System.Diagnostics.PerformanceCounter
    Private _InsertQueryAverageTimeBase As System.Diagnostics.PerformanceCounter
    Private _UpdateQueryAverageTimeBase As System.Diagnostics.PerformanceCounter
    Private _DeleteQueryAverageTimeBase As System.Diagnostics.PerformanceCounter
    Private _StoredProcedureAverageTimeBase As System.Diagnostics.PerformanceCounter
    Private _SelectQueriesWithoutWhereClause As System.Diagnostics.PerformanceCounter
    ''' <summary>
    ''' Also used as the performance counter instance name, so processes that share a configured
    ''' service name write to the same instance.
    ''' </summary>
    Private _EventSourceName As String
#End Region
#Region "Constructors"
    ''' <summary>
    ''' The main constructor for this class.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()

        ' Initialize must run first, because CreateCounters uses the instance name set here.
        Initialize()
        ' The category has to exist before writable counters are opened on it.
        SetupPerformanceCounters()
        CreateCounters()
    End Sub

    ''' <summary>
    ''' Initializes values for this class.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub Initialize()
        Try
            ' A failed configuration read or an empty value falls back to the process id, for
            ' example "PID:4812". Every process still gets an instance name this way.
            _EventSourceName = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("WindowsService.Name")
            If String.IsNullOrEmpty(_EventSourceName) Then
                _EventSourceName = String.Format("PID:{0}", System.Diagnostics.Process.GetCurrentProcess().Id)
            End If
        Catch ex As Exception
            _EventSourceName = String.Format("PID:{0}", System.Diagnostics.Process.GetCurrentProcess().Id)
        End Try
    End Sub

#End Region


#Region "Public methods to close, remove or create performance counters."

    ''' <summary>
    ''' This method removes the performance counters created in the SetupPerformanceCounters method.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CloseCounters()
        ' Removes this process's instance from the category. The category and its counter
        ' definitions stay registered.
        _SelectQueriesPerSecond.RemoveInstance()
        _InsertQueriesPerSecond.RemoveInstance()
        _UpdateQueriesPerSecond.RemoveInstance()
        _DeleteQueriesPerSecond.RemoveInstance()
        _StoredProceduresPerSecond.RemoveInstance()
        _SelectQueryAverageTime.RemoveInstance()
        _InsertQueryAverageTime.RemoveInstance()
        _UpdateQueryAverageTime.RemoveInstance()
        _DeleteQueryAverageTime.RemoveInstance()
        _StoredProcedureAverageTime.RemoveInstance()
        _SelectQueryAverageTimeBase.RemoveInstance()
        _InsertQueryAverageTimeBase.RemoveInstance()
        _UpdateQueryAverageTimeBase.RemoveInstance()
        _DeleteQueryAverageTimeBase.RemoveInstance()
        _StoredProcedureAverageTimeBase.RemoveInstance()
        _SelectQueriesWithoutWhereClause.RemoveInstance()
        For Each counter As System.Diagnostics.PerformanceCounter In New System.Diagnostics.PerformanceCounter() {_SelectQueriesPerSecond, _InsertQueriesPerSecond, _UpdateQueriesPerSecond, _DeleteQueriesPerSecond, _StoredProceduresPerSecond, _SelectQueryAverageTime, _InsertQueryAverageTime, _UpdateQueryAverageTime, _DeleteQueryAverageTime, _StoredProcedureAverageTime, _SelectQueryAverageTimeBase, _InsertQueryAverageTimeBase, _UpdateQueryAverageTimeBase, _DeleteQueryAverageTimeBase, _StoredProcedureAverageTimeBase, _SelectQueriesWithoutWhereClause}
            counter.Close()
        Next

    End Sub

    ''' <summary>
    ''' RemovePerformanceCounters is used to remove the performance counters that were created by this application so that they can be recreated and manipulated.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RemovePerformanceCounters() Implements IMilerelPerformanceCounters.RemovePerformanceCounters
        ' Deleting the category removes every counter and every instance in it, not only this
        ' process's instance. SetupPerformanceCounters has to run again before any counter can be
        ' opened on it.
        If System.Diagnostics.PerformanceCounterCategory.Exists(C_PERFORMANCE_CATEGORY_NAME) Then
            System.Diagnostics.PerformanceCounterCategory.Delete(C_PERFORMANCE_CATEGORY_NAME)
        End If
    End Sub
    ''' <summary>
    ''' SetupPerformanceCounters is used to create the performance counters for this application under the Performance monitor categories.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetupPerformanceCounters() Implements IMilerelPerformanceCounters.SetupPerformanceCounters
        Dim SecurityPerformanceCounterCollection As System.Diagnostics.CounterCreationDataCollection
        Dim CounterData As System.Diagnostics.CounterCreationData
        ' An existing category is never altered here. A counter added to this list appears only
        ' after RemovePerformanceCounters has deleted the old category.
        If Not System.Diagnostics.PerformanceCounterCategory.Exists(C_PERFORMANCE_CATEGORY_NAME) Then
            ' Order matters. Windows pairs each AverageBase entry with the AverageTimer32 entry
            ' directly before it, so placing another counter between a timer and its base breaks
            ' that average.
            SecurityPerformanceCounterCollection = New System.Diagnostics.CounterCreationDataCollection()

            'Select Queries Per Second 
            'Insert Queries Per Second
            'Update Queries Per Second 
            'Delete Queries Per Second 
            'Stored Procedures Per Second
            'Average Select Query Execution Time
            'Average Insert Query Execution Time
            'Average Update Query Execution Time
            'Average Delete Query Execution Time
            'Average Stored Procedure Execution Time

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_01_NAME, C_COUNTER_01_HELPTEXT, System.Diagnostics.PerformanceCounterType.RateOfCountsPerSecond64)
            ' A RateOfCountsPerSecond64 counter shows the change in count divided by the seconds
            ' between two samples. For example, 50 increments over 5 seconds reads as 10.
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_02_NAME, C_COUNTER_02_HELPTEXT, System.Diagnostics.PerformanceCounterType.RateOfCountsPerSecond64)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_03_NAME, C_COUNTER_03_HELPTEXT, System.Diagnostics.PerformanceCounterType.RateOfCountsPerSecond64)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_04_NAME, C_COUNTER_04_HELPTEXT, System.Diagnostics.PerformanceCounterType.RateOfCountsPerSecond64)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_05_NAME, C_COUNTER_05_HELPTEXT, System.Diagnostics.PerformanceCounterType.RateOfCountsPerSecond64)
            SecurityPerformanceCounterCollection.Add(CounterData)

            ' AverageTimer32 shows the elapsed ticks added during a sample, converted to seconds,
            ' divided by the increments to its base. If the timer grows by 30,000,000 ticks at a
            ' frequency of 10,000,000 per second while the base grows by 3, it reads 1 second.
            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_06_NAME, C_COUNTER_06_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageTimer32)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_07_NAME, C_COUNTER_07_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageBase)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_08_NAME, C_COUNTER_08_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageTimer32)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_09_NAME, C_COUNTER_09_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageBase)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_10_NAME, C_COUNTER_10_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageTimer32)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_11_NAME, C_COUNTER_11_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageBase)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_12_NAME, C_COUNTER_12_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageTimer32)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_13_NAME, C_COUNTER_13_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageBase)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_14_NAME, C_COUNTER_14_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageTimer32)
            SecurityPerformanceCounterCollection.Add(CounterData)

            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_15_NAME, C_COUNTER_15_HELPTEXT, System.Diagnostics.PerformanceCounterType.AverageBase)
            SecurityPerformanceCounterCollection.Add(CounterData)

            ' NumberOfItems64 shows its raw value, so this reads as a running total since the last
            ' reset rather than as a per-second rate.
            CounterData = New System.Diagnostics.CounterCreationData(C_COUNTER_16_NAME, C_COUNTER_16_HELPTEXT, System.Diagnostics.PerformanceCounterType.NumberOfItems64)
            SecurityPerformanceCounterCollection.Add(CounterData)

            ' MultiInstance lets each process report under its own instance name. This call runs
            ' only when the category is missing, so it runs on first use on a machine or after
            ' removal.
            System.Diagnostics.PerformanceCounterCategory.Create(C_PERFORMANCE_CATEGORY_NAME, C_PERFORMANCE_CATEGORY_HELP_NAME, System.Diagnostics.PerformanceCounterCategoryType.MultiInstance, SecurityPerformanceCounterCollection)
        End If
    End Sub

#End Region

#Region "Private methods to support the subs and functions creating objects, setting values"

    ''' <summary>
    ''' This method creates the performance counters used by this application to measure performance.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateCounters()

        'Select Queries Per Second 
        'Insert Queries Per Second
        'Update Queries Per Second 
        'Delete Queries Per Second 
        'Stored Procedures Per Second
        'Average Select Query Execution Time
        'Average Insert Query Execution Time
        'Average Update Query Execution Time
        'Average Delete Query Execution Time
        'Average Stored Procedure Execution Time

        _SelectQueriesPerSecond = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_01_NAME, _EventSourceName, False)
        ' False opens each counter writable under this process's instance name, which is required
        ' to set RawValue or increment it.
        _InsertQueriesPerSecond = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_02_NAME, _EventSourceName, False)
        _UpdateQueriesPerSecond = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_03_NAME, _EventSourceName, False)
        _DeleteQueriesPerSecond = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_04_NAME, _EventSourceName, False)
        _StoredProceduresPerSecond = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_05_NAME, _EventSourceName, False)

        ' Each time counter and its base must be written together for every query: elapsed ticks
        ' go to the time counter and one goes to the base.
        _SelectQueryAverageTime = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_06_NAME, _EventSourceName, False)
        _SelectQueryAverageTimeBase = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_07_NAME, _EventSourceName, False)

        _InsertQueryAverageTime = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_08_NAME, _EventSourceName, False)
        _InsertQueryAverageTimeBase = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_09_NAME, _EventSourceName, False)

        _UpdateQueryAverageTime = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_10_NAME, _EventSourceName, False)
        _UpdateQueryAverageTimeBase = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_11_NAME, _EventSourceName, False)

        _DeleteQueryAverageTime = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_12_NAME, _EventSourceName, False)
        _DeleteQueryAverageTimeBase = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_13_NAME, _EventSourceName, False)

        _StoredProcedureAverageTime = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_14_NAME, _EventSourceName, False)
        _StoredProcedureAverageTimeBase = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_15_NAME, _EventSourceName, False)

        _SelectQueriesWithoutWhereClause = New System.Diagnostics.PerformanceCounter(C_PERFORMANCE_CATEGORY_NAME, C_COUNTER_16_NAME, _EventSourceName, False)

        ' Instance values live outside this object, so a reused instance name would otherwise
        ' start from whatever was last written to it.
        ResetCountersToZero()
    End Sub


    ''' <summary>
    ''' ResetCountersToZero resets all counter values back to zero so that they can set on a per day basis.  
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResetCountersToZero()
        ' Setting RawValue replaces the value instead of adding to it. Zeroing each time counter
        ' together with its base keeps an old numerator from being divided by a new base.
        _SelectQueriesPerSecond.RawValue = 0
        _InsertQueriesPerSecond.RawValue = 0
        _UpdateQueriesPerSecond.RawValue = 0
        _DeleteQueriesPerSecond.RawValue = 0
        _StoredProceduresPerSecond.RawValue = 0
        _SelectQueryAverageTime.RawValue = 0
        _InsertQueryAverageTime.RawValue = 0
        _UpdateQueryAverageTime.RawValue = 0
        _DeleteQueryAverageTime.RawValue = 0
        _StoredProcedureAverageTime.RawValue = 0
        _SelectQueryAverageTimeBase.RawValue = 0
        _InsertQueryAverageTimeBase.RawValue = 0
        _UpdateQueryAverageTimeBase.RawValue = 0
        _DeleteQueryAverageTimeBase.RawValue = 0
        _StoredProcedureAverageTimeBase.RawValue = 0
        _SelectQueriesWithoutWhereClause.RawValue = 0
    End Sub

#End Region

#Region "Public properties used to log performance values"
    ''' <summary>
    ''' Gets the performance counter for the number of select queries executed per second
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SelectQueriesPerSecond() As System.Diagnostics.PerformanceCounter
        Get
            ' Increment this once per select; the per-second figure is worked out only when the
            ' counter is sampled.
            Return _SelectQueriesPerSecond
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the number of insert queries executed per second
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property InsertQueriesPerSecond() As System.Diagnostics.PerformanceCounter
        Get
            Return _InsertQueriesPerSecond
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the number of update queries executed per second
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property UpdateQueriesPerSecond() As System.Diagnostics.PerformanceCounter
        Get
            Return _UpdateQueriesPerSecond
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the number of delete queries executed per second
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DeleteQueriesPerSecond() As System.Diagnostics.PerformanceCounter
        Get
            Return _DeleteQueriesPerSecond
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the number of stored procedures executed per second
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property StoredProceduresPerSecond() As System.Diagnostics.PerformanceCounter
        Get
            Return _StoredProceduresPerSecond
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the average amount of time it takes for a select query to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SelectQueryAverageTime() As System.Diagnostics.PerformanceCounter
        Get
            ' Write elapsed ticks here, never milliseconds; the average is converted to seconds
            ' from the tick frequency.
            Return _SelectQueryAverageTime
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the average amount of time it takes for a insert query to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property InsertQueryAverageTime() As System.Diagnostics.PerformanceCounter
        Get
            Return _InsertQueryAverageTime
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the average amount of time it takes for a update query to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property UpdateQueryAverageTime() As System.Diagnostics.PerformanceCounter
        Get
            Return _UpdateQueryAverageTime
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the average amount of time it takes for a delete query to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DeleteQueryAverageTime() As System.Diagnostics.PerformanceCounter
        Get
            Return _DeleteQueryAverageTime
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the average amount of time it takes for a stored procedure to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property StoredProcedureAverageTime() As System.Diagnostics.PerformanceCounter
        Get
            Return _StoredProcedureAverageTime
        End Get
    End Property


    ''' <summary>
    ''' Gets the base performance counter for the average amount of time it takes for a select query to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SelectQueryAverageTimeBase() As System.Diagnostics.PerformanceCounter
        Get
            ' Must be incremented by one for each select, in step with SelectQueryAverageTime, or
            ' the reported average is skewed.
            Return _SelectQueryAverageTimeBase
        End Get
    End Property

    ''' <summary>
    ''' Gets the base performance counter for the average amount of time it takes for a insert query to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property InsertQueryAverageTimeBase() As System.Diagnostics.PerformanceCounter
        Get
            Return _InsertQueryAverageTimeBase
        End Get
    End Property

    ''' <summary>
    ''' Gets the base performance counter for the average amount of time it takes for a update query to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property UpdateQueryAverageTimeBase() As System.Diagnostics.PerformanceCounter
        Get
            Return _UpdateQueryAverageTimeBase
        End Get
    End Property

    ''' <summary>
    ''' Gets the base performance counter for the average amount of time it takes for a delete query to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DeleteQueryAverageTimeBase() As System.Diagnostics.PerformanceCounter
        Get
            Return _DeleteQueryAverageTimeBase
        End Get
    End Property

    ''' <summary>
    ''' Gets the base performance counter for the average amount of time it takes for a stored procedure to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property StoredProcedureAverageTimeBase() As System.Diagnostics.PerformanceCounter
        Get
            Return _StoredProcedureAverageTimeBase
        End Get
    End Property

    ''' <summary>
    ''' Gets the performance counter for the number of select queries without where clause executed
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SelectQueriesWithoutWhereClause() As System.Diagnostics.PerformanceCounter
        Get
            ' Reads as a running total because of its counter type; it returns to zero only when
            ' the counters are created again.
            Return _SelectQueriesWithoutWhereClause
        End Get
    End Property

#End Region
End Class
End Namespace
