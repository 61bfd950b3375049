' Runs registered broadcast items on a schedule. A shared one-second timer walks a snapshot of the
' registered IBroadcastItem objects and asks each item's NotificationTracker whether its
' NotificationInterval is due. If it is due, the timer stamps LastOccurrence and then calls
' DoAction. NotificationInterval parses a "|"-separated spec into an optional poll period, a time
' of day or a window, and a set of weekdays, with TimeSpan.MinValue marking any part that was not
' given. NotificationTracker compares these against the last occurrence and the current time, and
' the two NUnit fixtures pin down parsing and due-time decisions with fixed dates.
Imports NUnit.Framework
Imports CALNENIX.NotificationTracking

Namespace NotificationTracking
    Public Class BroadcastItemManager
        ''' <summary>
        ''' Held in a shared field so the timer stays referenced and keeps firing.
        ''' </summary>
        Private Shared _timer As Threading.Timer
        Private Shared _items As New ArrayList()
        ''' <summary>
        ''' Guards both _items and _inProgress, because timer callbacks run on thread-pool threads
        ''' at the same time as AddItem.
        ''' </summary>
        Private Shared _syncRoot As New Object()
        ''' <summary>
        ''' True while a pass runs, so a tick that arrives before the previous pass ends returns at
        ''' once instead of running items twice.
        ''' </summary>
        Private Shared _inProgress As Boolean = False

        Shared Sub New()
            ' The shared constructor runs before the class is first used; the first tick comes one
            ' second later and then every second.
            _timer = New Threading.Timer(AddressOf TimerCallback, Nothing, TimeSpan.FromSeconds(1), TimeSpan.FromSeconds(1))
        End Sub

        ''' <summary>
        ''' No shown code removes items, and the same item added twice is checked twice per pass.
        ''' </summary>
        Shared Sub AddItem(ByVal broadcastItem As IBroadcastItem)
            SyncLock _syncRoot
                _items.Add(broadcastItem)
            End SyncLock
        End Sub

        Private Shared Sub TimerCallback(ByVal state As Object)
            Dim items As Object()
            ' Check if a process is already running, then set flag
            SyncLock _syncRoot
                If _inProgress = True Then
                    ' The overlapping tick is dropped, not queued.
                    Return
                Else
                    _inProgress = True
                    ' The pass runs over a copy, so an item registered meanwhile waits for the
                    ' next tick.
                    items = _items.ToArray()
                End If
            End SyncLock

            ' The Finally clears the flag even when IsOccurred throws; without it every later
            ' tick would return early and no item would run again.
            Try
                For Each item As IBroadcastItem In items
                    If item.NotificationTracker.IsOccurred(item.NotificationInterval) Then
                        ' Stamped before DoAction, so an action that throws still counts as done
                        ' and waits for its next due time instead of retrying every second.
                        item.NotificationTracker.LastOccurrence = DateTime.Now

                        ' An exception from one item's action is swallowed so the remaining items
                        ' in the pass still run.
                        Try
                            item.DoAction()
                        Catch ex As Exception
                            ' something bad happened in calling script
                            ' gag
                        End Try
                    End If
                Next
            Finally
                SyncLock _syncRoot
                    _inProgress = False
                End SyncLock
            End Try
        End Sub
    End Class

    Public Class NotificationInterval
        ''' <summary>
        ''' An empty list means every day qualifies.
        ''' </summary>
        Public Property DaysOfWeek() As IList = New ArrayList()
        ''' <summary>
        ''' MinValue here and in the next two properties means "not given"; IsOccurredAt tests each
        ''' against MinValue to choose its rule.
        ''' </summary>
        Public Property WithinDay_From() As TimeSpan = TimeSpan.MinValue
        Public Property WithinDay_To() As TimeSpan = TimeSpan.MinValue
        Public Property PollWithinDay() As TimeSpan = TimeSpan.MinValue

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Reads the text format described at Test_NotificationInterval, e.g. "SAT,SUN|1h|0800,1600".
        ''' </summary>
        Public Sub New(ByVal spec As String)
            ' Parts may come in any order. A later poll or time part overwrites an earlier one,
            ' while day names accumulate across parts.
            For Each part As String In spec.Split("|"c)
                part = part.Trim()
                ' Empty parts, as in "1h||SAT", are skipped.
                If part.Length = 0 Then Continue For
                Dim times As String() = part.Split(","c)
                ' Matches a count plus one unit letter in either case: "7M" is seven minutes and
                ' "15d" is fifteen days, while s or S falls to the Else branch as seconds.
                If Global.System.Text.RegularExpressions.Regex.IsMatch(part, "^\d+[dDhHmMsS]$") Then
                    Dim amount As Integer = CInt(part.Substring(0, part.Length - 1))
                    Select Case Char.ToLower(part(part.Length - 1))
                        Case "d"c : PollWithinDay = TimeSpan.FromDays(amount)
                        Case "h"c : PollWithinDay = TimeSpan.FromHours(amount)
                        Case "m"c : PollWithinDay = TimeSpan.FromMinutes(amount)
                        Case Else : PollWithinDay = TimeSpan.FromSeconds(amount)
                    End Select
                ElseIf Global.System.Text.RegularExpressions.Regex.IsMatch(part, "^\d{4}(,\d{4})?$") Then
                    ' Four digits are read as hours then minutes: "0035,2300" gives From 00:35 and
                    ' To 23:00, while a single "1539" sets only From, to 15:39.
                    WithinDay_From = New TimeSpan(CInt(times(0).Substring(0, 2)), CInt(times(0).Substring(2, 2)), 0)
                    If times.Length > 1 Then WithinDay_To = New TimeSpan(CInt(times(1).Substring(0, 2)), CInt(times(1).Substring(2, 2)), 0)
                Else
                    ' Anything else is read as comma-separated day names; an unrecognised name
                    ' adds nothing and raises no error.
                    For Each dayName As String In times
                        For Each day As DayOfWeek In [Enum].GetValues(GetType(DayOfWeek))
                            ' Only the first three letters are compared, ignoring case, so
                            ' "WEDNESDAY", "Thusday" and "sAt" all match; names shorter than three
                            ' letters are ignored.
                            If dayName.Trim().Length >= 3 AndAlso String.Compare(day.ToString().Substring(0, 3), dayName.Trim().Substring(0, 3), True) = 0 Then
                                If Not DaysOfWeek.Contains(day) Then DaysOfWeek.Add(day)
                            End If
                        Next
                    Next
                End If
            Next
        End Sub
    End Class

    Public Class NotificationTracker
        Public Sub New(ByVal lastOccurrence As DateTime)
            Me.LastOccurrence = lastOccurrence
        End Sub

        Public Function IsOccurred(ByVal notificationInterval As NotificationInterval) As Boolean
            ' Reads the clock here, while IsOccurredAt takes the time as a parameter so the tests
            ' can use fixed moments.
            Return IsOccurredAt(notificationInterval, DateTime.Now)
        End Function

        Friend Function IsOccurredAt(ByVal notificationInterval As NotificationInterval, ByVal now As DateTime) As Boolean
            ' Check days of week if specified
            If notificationInterval.DaysOfWeek.Count > 0 Then
                ' The day filter comes before every other rule.
                If Not notificationInterval.DaysOfWeek.Contains(now.DayOfWeek) Then Return False
            End If

            ' With only From set, the result is decided here and PollWithinDay is never consulted.
            ' The item is due once per day, when the clock has reached From and the last
            ' occurrence was before today's From. With "1231" and a last occurrence of 30 Jul
            ' 12:31, 31 Jul 12:30:59 gives false and 31 Jul 12:31 gives true.
            If Not notificationInterval.WithinDay_From.Equals(TimeSpan.MinValue) Then
                ' Date/time range specified
                If notificationInterval.WithinDay_To.Equals(TimeSpan.MinValue) Then
                    ' Specific time
                    Return (Me.LastOccurrence.CompareTo(now.Date.Add(notificationInterval.WithinDay_From)) = -1 AndAlso now.TimeOfDay.CompareTo(notificationInterval.WithinDay_From) > -1)
                End If
            End If

            ' The poll period must have fully elapsed. For example, a last occurrence of 12:01
            ' plus 1h is 13:01, so 13:00:59 returns false and exactly 13:01 passes on.
            If Not notificationInterval.PollWithinDay.Equals(TimeSpan.MinValue) Then
                ' Specified a span of time within the WithinDay_From and WithinDay_To
                If DateTime.Compare(Me.LastOccurrence.Add(notificationInterval.PollWithinDay), now) > 0 Then Return False
            End If

            ' For a From/To window, now must be at or after today's From, and the last occurrence
            ' must not be after today's To; nothing bounds now from above. With "1200,1900|1h" and
            ' a last occurrence of 18:00, both 19:00 and 20:00 are due. After a last occurrence of
            ' 19:00, the next day's 11:59:59 is false and 12:00 is true.
            If Not notificationInterval.WithinDay_From.Equals(TimeSpan.MinValue) Then
                If Not notificationInterval.WithinDay_To.Equals(TimeSpan.MinValue) Then
                    ' Hasn't happened yet (doesn't count if prior to 'WithinDay_To')
                    If Me.LastOccurrence.CompareTo(now.Date.Add(notificationInterval.WithinDay_To)) = 1 Then Return False

                    ' Don't want it to be occurring before WithinDay_From time
                    If now.CompareTo(now.Date.Add(notificationInterval.WithinDay_From)) = -1 Then Return False
                End If
            End If

            ' Also reached when nothing is set, so an empty interval is due on every tick.
            Return True
        End Function

        ''' <summary>
        ''' Written by BroadcastItemManager before each action and read by every check.
        ''' </summary>
        Public Property LastOccurrence() As DateTime
        Public ReadOnly Property SyncRoot() As Object = New Object()
    End Class

    <TestFixture()> _
    Public Class Test_NotificationInterval
        ''' <summary>
        ''' Each case checks all four properties, so a part that leaks into the wrong property makes
        ''' the test fail.
        ''' </summary>
        <Test()> Public Sub TestIntervals()
            Dim interval1 As New NotificationInterval("1D|2100")
            Assert.AreEqual(TimeSpan.FromDays(1), interval1.PollWithinDay)
            Assert.AreEqual(New TimeSpan(21, 0, 0), interval1.WithinDay_From)
            Assert.AreEqual(TimeSpan.MinValue, interval1.WithinDay_To)
            Assert.AreEqual(0, interval1.DaysOfWeek.Count)

            Dim interval2 As New NotificationInterval("SAT,SUN|1h")
            Assert.AreEqual(TimeSpan.FromHours(1), interval2.PollWithinDay)
            Assert.AreEqual(TimeSpan.MinValue, interval2.WithinDay_From)
            Assert.AreEqual(TimeSpan.MinValue, interval2.WithinDay_To)
            Assert.AreEqual(2, interval2.DaysOfWeek.Count)
            Assert.IsTrue(interval2.DaysOfWeek.Contains(DayOfWeek.Saturday))
            Assert.IsTrue(interval2.DaysOfWeek.Contains(DayOfWeek.Sunday))

            Dim interval3 As New NotificationInterval("SAT,SUN|1h|0800,1600")
            Assert.AreEqual(TimeSpan.FromHours(1), interval3.PollWithinDay)
            Assert.AreEqual(New TimeSpan(8, 0, 0), interval3.WithinDay_From)
            Assert.AreEqual(New TimeSpan(16, 0, 0), interval3.WithinDay_To)
            Assert.AreEqual(2, interval3.DaysOfWeek.Count)
            Assert.IsTrue(interval3.DaysOfWeek.Contains(DayOfWeek.Saturday))
            Assert.IsTrue(interval3.DaysOfWeek.Contains(DayOfWeek.Sunday))

            Dim interval As NotificationInterval

            ' Each day may be its own part, and the order of parts does not matter.
            interval = New NotificationInterval("1s|sun|Mon|TUE|WEDNESDAY|Thusday|FRI|sAt")
            Assert.AreEqual(TimeSpan.FromSeconds(1), interval.PollWithinDay)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_From)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_To)
            Assert.AreEqual(7, interval.DaysOfWeek.Count)
            Assert.IsTrue(interval.DaysOfWeek.Contains(DayOfWeek.Sunday))
            Assert.IsTrue(interval.DaysOfWeek.Contains(DayOfWeek.Monday))
            Assert.IsTrue(interval.DaysOfWeek.Contains(DayOfWeek.Tuesday))
            Assert.IsTrue(interval.DaysOfWeek.Contains(DayOfWeek.Wednesday))
            Assert.IsTrue(interval.DaysOfWeek.Contains(DayOfWeek.Thursday))
            Assert.IsTrue(interval.DaysOfWeek.Contains(DayOfWeek.Friday))
            Assert.IsTrue(interval.DaysOfWeek.Contains(DayOfWeek.Saturday))

            interval = New NotificationInterval("15d")
            Assert.AreEqual(TimeSpan.FromDays(15), interval.PollWithinDay)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_From)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_To)
            Assert.AreEqual(0, interval.DaysOfWeek.Count)

            interval = New NotificationInterval("4h")
            Assert.AreEqual(TimeSpan.FromHours(4), interval.PollWithinDay)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_From)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_To)
            Assert.AreEqual(0, interval.DaysOfWeek.Count)

            interval = New NotificationInterval("7M")
            Assert.AreEqual(TimeSpan.FromMinutes(7), interval.PollWithinDay)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_From)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_To)
            Assert.AreEqual(0, interval.DaysOfWeek.Count)

            interval = New NotificationInterval("7s")
            Assert.AreEqual(TimeSpan.FromSeconds(7), interval.PollWithinDay)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_From)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_To)
            Assert.AreEqual(0, interval.DaysOfWeek.Count)

            interval = New NotificationInterval("1539")
            Assert.AreEqual(TimeSpan.MinValue, interval.PollWithinDay)
            Assert.AreEqual(New TimeSpan(15, 39, 0), interval.WithinDay_From)
            Assert.AreEqual(TimeSpan.MinValue, interval.WithinDay_To)
            Assert.AreEqual(0, interval.DaysOfWeek.Count)

            ' The window may come before the poll period.
            interval = New NotificationInterval("0035,2300|2m")
            Assert.AreEqual(TimeSpan.FromMinutes(2), interval.PollWithinDay)
            Assert.AreEqual(New TimeSpan(0, 35, 0), interval.WithinDay_From)
            Assert.AreEqual(New TimeSpan(23, 0, 0), interval.WithinDay_To)
            Assert.AreEqual(0, interval.DaysOfWeek.Count)
        End Sub
    End Class

    <TestFixture()> _
    Public Class Test_NotificationTracker
        <Test()> Public Sub CheckSpecificIntervals()
            Dim interval As New NotificationInterval("1231")
            Dim tracker As New NotificationTracker(New DateTime(2005, 7, 30, 5, 0, 0))

            Assert.IsFalse(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 6, 0, 0)))
            Assert.IsFalse(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 12, 30, 0)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 12, 31, 0)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 12, 45, 0)))
            ' A last occurrence of 30 Jul 05:00 is also before 31 Jul 12:31, so a missed day is
            ' still due.
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 31, 12, 45, 0)))

            tracker.LastOccurrence = New DateTime(2005, 7, 30, 12, 31, 0)
            Assert.IsFalse(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 12, 31, 0)))
            Assert.IsFalse(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 12, 36, 0)))
            Assert.IsFalse(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 31, 12, 30, 59)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 31, 12, 31, 0)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 8, 6, 12, 31, 0)))
        End Sub

        <Test()> Public Sub CheckPollTimeWithinInterval()
            ' A window from 12:00 to 19:00 with hourly polling.
            Dim interval As New NotificationInterval("1200,1900|1h")
            Dim tracker As New NotificationTracker(New DateTime(2005, 7, 30, 5, 0, 0))

            ' Returns false because 06:00 is before From, even though more than an hour has passed
            ' since the last occurrence.
            Assert.IsFalse(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 6, 0, 0)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 12, 0, 0)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 12, 1, 0)))

            tracker.LastOccurrence = New DateTime(2005, 7, 30, 12, 1, 0)
            Assert.IsFalse(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 13, 0, 59)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 13, 1, 0)))

            tracker.LastOccurrence = New DateTime(2005, 7, 30, 18, 0, 0)
            Assert.IsFalse(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 18, 59, 59)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 19, 0, 0)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 30, 20, 0, 0)))

            tracker.LastOccurrence = New DateTime(2005, 7, 30, 19, 0, 0)
            Assert.IsFalse(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 31, 11, 59, 59)))
            Assert.IsTrue(tracker.IsOccurredAt(interval, New DateTime(2005, 7, 31, 12, 0, 0)))
        End Sub
    End Class
End Namespace
