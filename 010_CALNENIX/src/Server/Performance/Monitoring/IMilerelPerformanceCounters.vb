' Declares paired setup and removal calls for performance counters.
Imports CALNENIX.Server

Namespace Server.Performance.Monitoring
    Public Interface IMilerelPerformanceCounters

        Sub SetupPerformanceCounters()
        Sub RemovePerformanceCounters()


    End Interface
End Namespace
