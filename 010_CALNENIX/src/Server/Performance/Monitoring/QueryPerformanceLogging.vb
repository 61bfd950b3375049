Namespace Server.Performance.Monitoring
''' <summary>
''' Holds query time thresholds read once from configuration, writes event-log entries for slow or
''' unfiltered queries, and classifies command text as insert, update or delete. All state is
''' Shared; every caller sees the same thresholds, and the classification flags are kept per thread.
''' </summary>
<Serializable()> Public Class QueryPerformanceLogging

#Region "Public modularized Constants for Milerel Performance Event Log IDs"
    ''' <summary>
    ''' These values become the event id of each entry, so any event-log filter keyed on them
    ''' depends on them staying fixed.
    ''' </summary>
    Public Const C_EVENT_ID_PROCEDURE_QUERY As Integer = 60001     'Milerel Stored Procedures - Warning
    Public Const C_EVENT_ID_INSERT_QUERY As Integer = 60002        'Milerel Insert Query - Warning
    Public Const C_EVENT_ID_UPDATE_QUERY As Integer = 60003        'Milerel Update Query - Warning
    Public Const C_EVENT_ID_DELETE_QUERY As Integer = 60004        'Milerel Delete Query
    Public Const C_EVENT_ID_SELECT_QUERY As Integer = 60005        'Milerel select Query
    Public Const C_EVENT_ID_NOWHERE_QUERY As Integer = 60006       'Milerel select query without where clause
#End Region

#Region "Private/Public modular level constant and variables"

    ''' <summary>
    ''' WriteEntry needs this source registered, or the rights to register it. Any failure to write
    ''' is swallowed by the logging methods.
    ''' </summary>
    Private Const C_EVENT_VIEWER_SOURCE_NAME As String = "Milerel Data Access Components"

    ''' <summary>
    ''' Thresholds are in milliseconds, the unit the warning text reports. The fallback is 3000,
    ''' which is 3 seconds.
    ''' </summary>
    Private Shared _LogSelectsLongerThan As Long
    Private Shared _LogInsertsLongerThan As Long
    Private Shared _LogUpdatesLongerThan As Long
    Private Shared _LogDeletesLongerThan As Long
    Private Shared _LogProceduresLongerThan As Long

    <System.ThreadStatic()> Private Shared _IsInsertQuery As Boolean
    <System.ThreadStatic()> Private Shared _IsUpdateQuery As Boolean
    <System.ThreadStatic()> Private Shared _IsDeleteQuery As Boolean

#End Region

#Region "Constructors, Methods and properties to set logging parameters"

    ''' <summary>
    ''' Reads configuration settings out of configuration file
    ''' </summary>
    ''' <remarks></remarks>
    Shared Sub New()
        ' A shared constructor runs once per application domain before first use. Configuration
        ' changes made later are not picked up unless Initialize runs again.
        Initialize()
    End Sub

    Public Shared ReadOnly Property LogSelectsLongerThan As Long
        Get
            Return _LogSelectsLongerThan
        End Get
    End Property

    Public Shared ReadOnly Property LogInsertsLongerThan As Long
        Get
            Return _LogInsertsLongerThan
        End Get
    End Property

    Public Shared ReadOnly Property LogUpdatesLongerThan As Long
        Get
            Return _LogUpdatesLongerThan
        End Get
    End Property

    Public Shared ReadOnly Property LogDeletesLongerThan As Long
        Get
            Return _LogDeletesLongerThan
        End Get
    End Property

    Public Shared ReadOnly Property LogProceduresLongerThan As Long
        Get
            Return _LogProceduresLongerThan
        End Get
    End Property

    ''' <summary>
    ''' Reads configuration settings out of configuration file
    ''' </summary>
    ''' <remarks></remarks>
    Protected Shared Sub Initialize()
        Dim theCfgValue As String

        Try
            theCfgValue = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Performance.LogSelectsLongerThan")

            ' If GetValue returns Nothing, Trim throws and the catch applies 3000. A non-numeric
            ' value makes CLng throw with the same result. "1500" gives 1500, "0" or "-5" give
            ' 3000, and "2.5" rounds to 2.
            If Not String.IsNullOrEmpty(theCfgValue.Trim()) Then _LogSelectsLongerThan = CLng(theCfgValue)

            If _LogSelectsLongerThan <= 0 Then
                'Take the default 3 sec. value
                _LogSelectsLongerThan = 3000
            End If
        Catch ex As Exception
            'Take the default 3 sec. value
            _LogSelectsLongerThan = 3000
        End Try

        Try
            theCfgValue = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Performance.LogInsertsLongerThan")

            ' Same parsing and fallback rules as the select threshold; each setting fails
            ' independently.
            If Not String.IsNullOrEmpty(theCfgValue.Trim()) Then _LogInsertsLongerThan = CLng(theCfgValue)

            If _LogInsertsLongerThan <= 0 Then
                'default value equals 3 sec.
                _LogInsertsLongerThan = 3000
            End If
        Catch ex As Exception
            'Take the default 3 sec. value
            _LogInsertsLongerThan = 3000
        End Try

        Try
            theCfgValue = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Performance.LogUpdatesLongerThan")

            If Not String.IsNullOrEmpty(theCfgValue.Trim()) Then _LogUpdatesLongerThan = CLng(theCfgValue)

            If _LogUpdatesLongerThan <= 0 Then
                'default value equals 3 sec.
                _LogUpdatesLongerThan = 3000
            End If
        Catch ex As Exception
            'Take the default 3 sec. value
            _LogUpdatesLongerThan = 3000
        End Try

        Try
            theCfgValue = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Performance.LogDeletesLongerThan")

            If Not String.IsNullOrEmpty(theCfgValue.Trim()) Then _LogDeletesLongerThan = CLng(theCfgValue)

            If _LogDeletesLongerThan <= 0 Then
                'default value equals 3 sec.
                _LogDeletesLongerThan = 3000
            End If
        Catch ex As Exception
            'Take the default 3 sec. value
            _LogDeletesLongerThan = 3000
        End Try

        Try
            theCfgValue = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Performance.LogProceduresLongerThan")

            If Not String.IsNullOrEmpty(theCfgValue.Trim()) Then _LogProceduresLongerThan = CLng(theCfgValue)

            If _LogProceduresLongerThan <= 0 Then
                'default value equals 3 sec.
                _LogProceduresLongerThan = 3000
            End If
        Catch ex As Exception
            'Take the default 3 sec. value
            _LogProceduresLongerThan = 3000
        End Try
    End Sub

#End Region

#Region "Methods to logging the query warning events"
    ''' <summary>
    ''' Does nothing when SQLToLog is Nothing. Every failure, including a command without a
    ''' connection or a message too long for the event log, is swallowed so that logging never
    ''' throws back into query execution.
    ''' </summary>
    Public Shared Sub LogQueryPerformanceWarning(ByVal ClientToken As CALNENIX.Security.IAccessToken,
                                                 ByVal EventId As Integer,
                                                 ByVal SQLToLog As System.Data.SqlClient.SqlCommand,
                                                 ByVal MaximumQueryTime As Long)
        Try
            If SQLToLog IsNot Nothing Then
                Dim theClientIPAddress As String
                Dim theApplicationServiceName As String
                Dim theSB As System.Text.StringBuilder
                Dim theUserLogin As String

                'Get the MilerelUserId for the query timeout warning
                If ClientToken IsNot Nothing AndAlso TypeOf ClientToken Is CALNENIX.Security.Network.NetworkAccessToken Then
                    If DirectCast(ClientToken, CALNENIX.Security.Network.NetworkAccessToken).SeatInformation IsNot Nothing Then
                        theUserLogin = CType(ClientToken, CALNENIX.Security.Network.NetworkAccessToken).SeatInformation.Login
                        theClientIPAddress = CType(ClientToken, CALNENIX.Security.Network.NetworkAccessToken).SeatInformation.ClientIPAddress
                    Else
                        'User just not yet loggin, cannot retrieve his login or client ip address
                        theUserLogin = "Unknown"
                        theClientIPAddress = "Unknown"
                    End If
                Else
                    'Cannot retrieve the user login and its client ip address
                    theUserLogin = "Unknown"
                    theClientIPAddress = "Unknown"
                End If

                Try
                    ' Read on every call, unlike the thresholds, so it follows the current
                    ' setting.
                    theApplicationServiceName = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("WindowsService.Name")
                Catch ex As Exception
                    theApplicationServiceName = "Unknown"
                End Try

                theSB = New System.Text.StringBuilder()

                theSB = New System.Text.StringBuilder()
                ' MaximumQueryTime is only echoed in the text. This method compares nothing, so
                ' the caller decides whether a query was slow.
                theSB.AppendFormat("The following query took longer than {0} milliseconds to complete", MaximumQueryTime)
                theSB.AppendLine()
                theSB.AppendLine(SQLToLog.CommandText)
                theSB.AppendFormat("Milerel User ID: {0}", theUserLogin)
                theSB.AppendLine()
                theSB.AppendFormat("Client IP Address: {0}", theClientIPAddress)
                theSB.AppendLine()
                theSB.AppendFormat("Data Source Name: {0}", SQLToLog.Connection.DataSource)
                theSB.AppendLine()
                theSB.AppendFormat("Database Name: {0}", SQLToLog.Connection.Database)
                theSB.AppendLine()
                theSB.AppendFormat("Service Name: {0}", theApplicationServiceName)
                theSB.AppendLine()
                theSB.AppendLine()
                ' Parameter names and values are appended as they are, after a blank line.
                theSB.Append(ParseQueryParamsToString(SQLToLog))

                'Add the query execution warning in event viewer
                System.Diagnostics.EventLog.WriteEntry(C_EVENT_VIEWER_SOURCE_NAME, theSB.ToString(), EventLogEntryType.Warning, EventId)
            End If
        Catch ex As Exception
            'Cannot log to event viewer. Ignore the exception for this piece of code to avoid infinite loop
        End Try
    End Sub

    ''' <summary>
    ''' Same layout and failure handling as LogQueryPerformanceWarning, but the entry is written
    ''' with type Error.
    ''' </summary>
    Public Shared Sub LogSelectQueryWithoutWhereClause(ByVal ClientToken As CALNENIX.Security.IAccessToken,
                                                       ByVal EventId As Integer,
                                                       ByVal SQLToLog As System.Data.SqlClient.SqlCommand)
        Try
            If SQLToLog IsNot Nothing Then
                Dim theClientIPAddress As String
                Dim theApplicationServiceName As String
                Dim theSB As System.Text.StringBuilder
                Dim theUserLogin As String

                'Get the MilerelUserId for the query timeout warning
                If ClientToken IsNot Nothing AndAlso TypeOf ClientToken Is CALNENIX.Security.Network.NetworkAccessToken Then
                    If DirectCast(ClientToken, CALNENIX.Security.Network.NetworkAccessToken).SeatInformation IsNot Nothing Then
                        theUserLogin = CType(ClientToken, CALNENIX.Security.Network.NetworkAccessToken).SeatInformation.Login
                        theClientIPAddress = CType(ClientToken, CALNENIX.Security.Network.NetworkAccessToken).SeatInformation.ClientIPAddress
                    Else
                        'User just not yet loggin, cannot retrieve his login or client ip address
                        theUserLogin = "Unknown"
                        theClientIPAddress = "Unknown"
                    End If
                Else
                    'Cannot retrieve the user login and its client ip address
                    theUserLogin = "Unknown"
                    theClientIPAddress = "Unknown"
                End If

                Try
                    theApplicationServiceName = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("WindowsService.Name")
                Catch ex As Exception
                    theApplicationServiceName = "Unknown"
                End Try

                theSB = New System.Text.StringBuilder()
                theSB.AppendFormat("The following select query doesn't have where clause")
                theSB.AppendLine()
                theSB.AppendLine(SQLToLog.CommandText)
                theSB.AppendFormat("Milerel User ID: {0}", theUserLogin)
                theSB.AppendLine()
                theSB.AppendFormat("Client IP Address: {0}", theClientIPAddress)
                theSB.AppendLine()
                theSB.AppendFormat("Data Source Name: {0}", SQLToLog.Connection.DataSource)
                theSB.AppendLine()
                theSB.AppendFormat("Database Name: {0}", SQLToLog.Connection.Database)
                theSB.AppendLine()
                theSB.AppendFormat("Service Name: {0}", theApplicationServiceName)
                theSB.AppendLine()
                theSB.AppendLine()
                theSB.Append(ParseQueryParamsToString(SQLToLog))

                'Add the query execution warning in event viewer
                System.Diagnostics.EventLog.WriteEntry(C_EVENT_VIEWER_SOURCE_NAME, theSB.ToString(), EventLogEntryType.Error, EventId)
            End If
        Catch ex As Exception
            'Cannot log to event viewer. Ignore the exception for this piece of code to avoid infinite loop
        End Try
    End Sub
#End Region

#Region "Methods to parse query and parameters"
    ''' <summary>
    ''' Used to parse the query parameters into a string.
    ''' </summary>
    ''' <param name="InputCmd"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Shared Function ParseQueryParamsToString(ByVal InputCmd As System.Data.SqlClient.SqlCommand) As String
        Dim theStringBuilder As System.Text.StringBuilder
        Dim theSqlParameter As System.Data.SqlClient.SqlParameter

        ' A Nothing command or any failure returns an empty string, so the caller still writes its
        ' entry without the parameter list.
        Try
            theStringBuilder = New System.Text.StringBuilder()
            For Each theSqlParameter In InputCmd.Parameters 'Has to be queried immediately after the call to the stored proc.
                ' String.Format prints both Nothing and DBNull values as empty text.
                theStringBuilder.AppendLine(String.Format("Parameter Name: {0} - Parameter Value: {1}", theSqlParameter.ParameterName, theSqlParameter.Value))
            Next
            Return theStringBuilder.ToString()
        Catch ex As Exception
            'If any sort of catastrophic failure here, should never affect cases where
            'by a double exception may be thrown and would not be caught by the caller
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' This method calculates insert, update or delete query
    ''' </summary>
    ''' <param name="InputQuery"></param>
    ''' <remarks></remarks>
    Public Shared Sub ParseInsertUpdateDeleteQuery(ByVal InputQuery As String)
        ' The tests run in the order INSERT, UPDATE, DELETE and match the keyword anywhere in the
        ' text. Text containing both INSERT and UPDATE is classed as insert, and "SELECT UpdatedBy
        ' FROM t" is classed as update. An InputQuery of Nothing throws, and nothing here catches
        ' it.
        If InputQuery.Trim().ToUpper().StartsWith("INSERT") OrElse InputQuery.ToUpper().Contains("INSERT") Then
            ' At most one flag is ever True. Because the flags are kept per thread, they hold the
            ' result of the most recent call on the calling thread.
            _IsInsertQuery = True
            _IsUpdateQuery = False
            _IsDeleteQuery = False
        ElseIf InputQuery.Trim().ToUpper().StartsWith("UPDATE") OrElse InputQuery.ToUpper().Contains("UPDATE") Then
            _IsInsertQuery = False
            _IsUpdateQuery = True
            _IsDeleteQuery = False
        ElseIf InputQuery.Trim().ToUpper().StartsWith("DELETE") OrElse InputQuery.ToUpper().Contains("DELETE") Then
            _IsInsertQuery = False
            _IsUpdateQuery = False
            _IsDeleteQuery = True
        Else
            _IsInsertQuery = False
            _IsUpdateQuery = False
            _IsDeleteQuery = False
        End If
    End Sub

#End Region

#Region "Method to calculate query status based on INSERT, UPDATE or DELETE query"
    ''' <summary>
    ''' Reflects only the most recent ParseInsertUpdateDeleteQuery call on the same thread; another
    ''' call made on that thread in between replaces it.
    ''' </summary>
    Public Shared ReadOnly Property IsInsertQuery() As Boolean
        Get
            Return _IsInsertQuery
        End Get
    End Property

    Public Shared ReadOnly Property IsUpdateQuery() As Boolean
        Get
            Return _IsUpdateQuery
        End Get
    End Property

    Public Shared ReadOnly Property IsDeleteQuery() As Boolean
        Get
            Return _IsDeleteQuery
        End Get
    End Property

#End Region

End Class
End Namespace
