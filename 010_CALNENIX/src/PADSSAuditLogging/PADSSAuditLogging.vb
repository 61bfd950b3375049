' Sends audit events to a remote audit logging web service for authentication, password changes,
' security setup, screen publishing and SQL statements. Settings are read once from the
' "PadSSAuditLogging" configuration section. PADSSAuditLoggingService holds a shared
' PADSSConfigurationManager, created on first use. Its constructor reads the switches, pings the
' service and builds lists of table and stored procedure name patterns. Each Log method checks the
' master switch and its own event switch before starting an asynchronous call on a new proxy. SQL
' events go through SQLParser, which works on raw SQL text or a typed query request, picks the
' event type, identifier and details, and asks the same shared configuration whether that name is
' watched.
Imports CALNENIX.Enumerations.AuditLogging
Imports CALNENIX.PADSSAuditLoggingWebService
Imports System.Text.RegularExpressions
Imports System.Configuration
Imports CALNENIX.SqlObjects
Imports CALNENIX.Enumerations

Namespace PADSSAuditLogging

    ''' <summary>
    ''' Entry point for the rest of the program; each Log method does nothing when the master switch
    ''' is off, and most also need their own event switch.
    ''' </summary>
    Public Class PADSSAuditLoggingService

#Region "Private Variables"
        ''' <summary>
        ''' Shared by every Log method and by SQLParser; it is created once and kept for the life of
        ''' the process, so settings and service availability are judged only once.
        ''' </summary>
        Private Shared _ConfigManager As PADSSConfigurationManager
#End Region

#Region "Properties"

        ''' <summary>
        ''' The first read builds the manager, which reads the section and pings the service; a
        ''' failed ping at that moment keeps logging off for the rest of the process.
        ''' </summary>
        Friend Shared ReadOnly Property ConfigurationManager() As PADSSConfigurationManager
            Get
                If (_ConfigManager Is Nothing) Then
                    _ConfigManager = New PADSSConfigurationManager
                End If
                Return _ConfigManager
            End Get
        End Property

        ''' <summary>
        ''' Builds a new proxy on every read, pointed at the configured URI, so each Log call uses
        ''' its own proxy for its one asynchronous call.
        ''' </summary>
        Friend Shared ReadOnly Property AuditLoggingWebService() As PADSSAuditLoggingWebService.PADSSAuditLogging
            Get
                Dim oPADSSAuditLogging As PADSSAuditLoggingWebService.PADSSAuditLogging = Nothing
                oPADSSAuditLogging = New PADSSAuditLoggingWebService.PADSSAuditLogging
                oPADSSAuditLogging.Url = ConfigurationManager.WebServiceURI

                Return oPADSSAuditLogging
            End Get
        End Property

#End Region

#Region "Shared Methods"

        ''' <summary>
        ''' The seat login is sent both as the acting user and as the event identifier, with empty
        ''' details and the local time of the call.
        ''' </summary>
        Public Shared Sub LogAuthenticationRequestEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation)
            If ConfigurationManager.IsLoggingEnabled AndAlso ConfigurationManager.IsEnterpriseUserAuthenticationRequestEnabled Then
                AuditLoggingWebService.LogEnterpriseEventAsync(SeatInformation.Login, SeatInformation.ClientIPAddress, SeatInformation.DatabaseName, EventType.EnterpriseUserAuthenticationRequest.ToString, SeatInformation.Login, "", Date.Now)
            End If
        End Sub

        ''' <summary>
        ''' Same payload as the request event, gated by the failure switch instead.
        ''' </summary>
        Public Shared Sub LogAuthenticationFailureEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation)
            If ConfigurationManager.IsLoggingEnabled AndAlso ConfigurationManager.IsEnterpriseUserAuthenticationFailureEnabled Then
                AuditLoggingWebService.LogEnterpriseEventAsync(SeatInformation.Login, SeatInformation.ClientIPAddress, SeatInformation.DatabaseName, EventType.EnterpriseUserAuthenticationFailure.ToString, SeatInformation.Login, "", Date.Now)
            End If
        End Sub

        ''' <summary>
        ''' Same payload again, gated by the successful-authentication switch.
        ''' </summary>
        Public Shared Sub LogAuthenticationSuccessfulEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation)
            If ConfigurationManager.IsLoggingEnabled AndAlso ConfigurationManager.IsEnterpriseUserAuthenticationSuccessfulEnabled Then
                AuditLoggingWebService.LogEnterpriseEventAsync(SeatInformation.Login, SeatInformation.ClientIPAddress, SeatInformation.DatabaseName, EventType.EnterpriseUserAuthenticationSuccessful.ToString, SeatInformation.Login, "", Date.Now)
            End If
        End Sub

        ''' <summary>
        ''' The screen name becomes the event identifier, while the acting user still comes from the
        ''' seat.
        ''' </summary>
        Public Shared Sub LogPublishScreenEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation, ByVal Screen As String)
            If ConfigurationManager.IsLoggingEnabled AndAlso ConfigurationManager.IsPublishScreenEnabled Then
                AuditLoggingWebService.LogEnterpriseEventAsync(SeatInformation.Login, SeatInformation.ClientIPAddress, SeatInformation.DatabaseName, EventType.PublishScreen.ToString, Screen, "", Date.Now)
            End If
        End Sub

        ''' <summary>
        ''' The seat login records who did the reset and UserId, sent as the identifier, records
        ''' whose password was reset.
        ''' </summary>
        Public Shared Sub LogPasswordResetEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation, ByVal UserId As String)
            If ConfigurationManager.IsLoggingEnabled AndAlso ConfigurationManager.IsEnterpriseUserPasswordResetEnabled Then
                AuditLoggingWebService.LogEnterpriseEventAsync(SeatInformation.Login, SeatInformation.ClientIPAddress, SeatInformation.DatabaseName, EventType.EnterpriseUserPasswordReset.ToString, UserId, "", Date.Now)
            End If
        End Sub

        ''' <summary>
        ''' As with the reset event, the seat login is the actor and UserId is the identifier.
        ''' </summary>
        Public Shared Sub LogPasswordChangeEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation, ByVal UserId As String)
            If ConfigurationManager.IsLoggingEnabled AndAlso ConfigurationManager.IsEnterpriseUserPasswordChangeEnabled Then
                AuditLoggingWebService.LogEnterpriseEventAsync(SeatInformation.Login, SeatInformation.ClientIPAddress, SeatInformation.DatabaseName, EventType.EnterpriseUserPasswordChange.ToString, UserId, "", Date.Now)
            End If
        End Sub

        ''' <summary>
        ''' The caller's code is passed through unchanged as the identifier.
        ''' </summary>
        Public Shared Sub LogBOESecuritySetupEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation, ByVal EventIdentifierCode As String)
            If ConfigurationManager.IsLoggingEnabled AndAlso ConfigurationManager.IsBOESecuritySetupEnabled Then
                AuditLoggingWebService.LogEnterpriseEventAsync(SeatInformation.Login, SeatInformation.ClientIPAddress, SeatInformation.DatabaseName, EventType.BOESecuritySetup.ToString, EventIdentifierCode, "", Date.Now)
            End If
        End Sub

        ''' <summary>
        ''' Only the master switch is checked here; the DML, DDL and stored procedure switches and
        ''' the name patterns are applied inside SQLParser. Any exception from parsing or from
        ''' starting the call is written to debug output and not rethrown, so auditing does not
        ''' interrupt the caller.
        ''' </summary>
        Public Shared Sub LogSQLEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation, ByVal SQLQuery As String)
            If ConfigurationManager.IsLoggingEnabled Then
                Try
                    Dim oSQLParser As New SQLParser(SQLQuery)
                    If oSQLParser.IsLoggingEnabled Then
                        AuditLoggingWebService.LogEnterpriseEventAsync(SeatInformation.Login, SeatInformation.ClientIPAddress, SeatInformation.DatabaseName, oSQLParser.EventType.ToString, oSQLParser.EventIdentifierCode, oSQLParser.EventDetails, Date.Now)
                    End If
                Catch ex As Exception
                    System.Diagnostics.Debug.WriteLine("Error in PADSS Audit LogEvent: " & ex.Message)
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Typed version: SQLParser judges the request by its type and name instead of the SQL
        ''' text, and fills the details with the SQL after parameter values are substituted.
        ''' </summary>
        Public Shared Sub LogSQLEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation, ByVal QueryRequest As IQueryRequest)
            If ConfigurationManager.IsLoggingEnabled Then
                Try
                    Dim oSQLParser As New SQLParser(QueryRequest)
                    If oSQLParser.IsLoggingEnabled Then
                        AuditLoggingWebService.LogEnterpriseEventAsync(SeatInformation.Login, SeatInformation.ClientIPAddress, SeatInformation.DatabaseName, oSQLParser.EventType.ToString, oSQLParser.EventIdentifierCode, oSQLParser.EventDetails, Date.Now)
                    End If
                Catch ex As Exception
                    System.Diagnostics.Debug.WriteLine("Error in PADSS Audit LogEvent: " & ex.Message)
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Each request is parsed and logged on its own. The master switch is checked here and
        ''' again in the per-request overload, and an empty collection sends nothing.
        ''' </summary>
        Public Shared Sub LogSQLEvent(ByVal SeatInformation As CALNENIX.Security.Network.SeatInformation, ByVal QueryRequests As IQueryRequestCollection)
            If ConfigurationManager.IsLoggingEnabled Then
                For Each QueryRequest As IQueryRequest In QueryRequests
                    LogSQLEvent(SeatInformation, QueryRequest)
                Next
            End If
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Holds the audit settings as read-only flags plus two name checks, all filled by the
    ''' constructor. Every flag starts False and stays False when the section is missing, the master
    ''' switch is off or the ping fails.
    ''' </summary>
    Public Class PADSSConfigurationManager

#Region "Private Variables"
        ''' <summary>
        ''' Master switch. It is cleared by an unreadable Enabled attribute, an empty URI, or a ping
        ''' that fails or throws.
        ''' </summary>
        Private _LoggingEnabled As Boolean
        Private _WebServiceURI As String

        Private _EnterpriseUserAuthenticationRequestEnabled As Boolean
        Private _EnterpriseUserAuthenticationSuccessfulEnabled As Boolean
        Private _EnterpriseUserAuthenticationFailureEnabled As Boolean
        ' log events when users login or attempt to login.
        Private _EnterpriseUserPasswordResetEnabled As Boolean
        Private _EnterpriseUserPasswordChangeEnabled As Boolean
        Private _BOESecuritySetupEnabled As Boolean
        Private _PublishScreenEnabled As Boolean
        Private _PublishUserLayerAssemblyEnabled As Boolean
        Private _PublishUserGeneratedLayerAssemblyEnabled As Boolean

        Private _SQLDMLEnabled As Boolean
        Private _SQLDDLEnabled As Boolean
        Private _SQLStoredProcedureEnabled As Boolean


        ''' <summary>
        ''' Upper-cased Name attributes from Tables/Table elements; each is used as a
        ''' case-insensitive regular expression, not as an exact name.
        ''' </summary>
        Private _DMLTables As New System.Collections.Specialized.StringCollection
        ''' <summary>
        ''' Upper-cased Name attributes from StoredProcedures/StoredProcedure elements, matched the
        ''' same way as the table patterns.
        ''' </summary>
        Private _StoredProcedures As New System.Collections.Specialized.StringCollection

#End Region

#Region "Constructor/Destructor"

        ''' <summary>
        ''' All config reading, the TLS protocol setting and the network ping happen here, so
        ''' building this object has process-wide and network side effects.
        ''' </summary>
        Public Sub New()
            Initialize()
        End Sub

#End Region

#Region "Properties"

        Public ReadOnly Property IsLoggingEnabled() As Boolean
            Get
                Return _LoggingEnabled
            End Get
        End Property

        Public ReadOnly Property WebServiceURI() As String
            Get
                Return _WebServiceURI
            End Get
        End Property


        Public ReadOnly Property IsEnterpriseUserAuthenticationRequestEnabled() As Boolean
            Get
                Return _EnterpriseUserAuthenticationRequestEnabled
            End Get
        End Property

        Public ReadOnly Property IsEnterpriseUserAuthenticationSuccessfulEnabled() As Boolean
            Get
                Return _EnterpriseUserAuthenticationSuccessfulEnabled
            End Get
        End Property

        Public ReadOnly Property IsEnterpriseUserAuthenticationFailureEnabled() As Boolean
            Get
                Return _EnterpriseUserAuthenticationFailureEnabled
            End Get
        End Property

        Public ReadOnly Property IsEnterpriseUserPasswordResetEnabled() As Boolean
            Get
                Return _EnterpriseUserPasswordResetEnabled
            End Get
        End Property

        Public ReadOnly Property IsEnterpriseUserPasswordChangeEnabled() As Boolean
            Get
                Return _EnterpriseUserPasswordChangeEnabled
            End Get
        End Property

        Public ReadOnly Property IsBOESecuritySetupEnabled() As Boolean
            Get
                Return _BOESecuritySetupEnabled
            End Get
        End Property

        Public ReadOnly Property IsPublishScreenEnabled() As Boolean
            Get
                Return _PublishScreenEnabled
            End Get
        End Property

        Public ReadOnly Property IsPublishUserLayerAssemblyEnabled() As Boolean
            Get
                Return _PublishUserLayerAssemblyEnabled
            End Get
        End Property

        Public ReadOnly Property IsPublishUserGeneratedLayerAssemblyEnabled() As Boolean
            Get
                Return _PublishUserGeneratedLayerAssemblyEnabled
            End Get
        End Property

        Public ReadOnly Property IsSQLDMLEnabled() As Boolean
            Get
                Return _SQLDMLEnabled
            End Get
        End Property

        Public ReadOnly Property IsSQLDDLEnabled() As Boolean
            Get
                Return _SQLDDLEnabled
            End Get
        End Property

        Public ReadOnly Property IsSQLStoredProcedureEnabled() As Boolean
            Get
                Return _SQLStoredProcedureEnabled
            End Get
        End Property

#End Region

#Region "Public Methods"

        ''' <summary>
        ''' Returns True when any stored pattern matches anywhere in TableName, ignoring case.
        ''' Patterns are not anchored, so "ORDERS" matches "Orders" and also "CustomerOrders", while
        ''' "^ORDERS$" limits the match to one name. An empty list returns False.
        ''' </summary>
        Public Function IsDMLLoggingEnabled(ByVal TableName As String) As Boolean
            For Each EachItem As String In _DMLTables
                If Regex.IsMatch(TableName, EachItem, RegexOptions.IgnoreCase) Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' Uses the same matching rule for procedure names; for example "USP_" matches every
        ''' procedure whose name contains that text.
        ''' </summary>
        Public Function IsSPLoggingEnabled(ByVal StoredProcedureName As String) As Boolean
            For Each EachItem As String In _StoredProcedures
                If Regex.IsMatch(StoredProcedureName, EachItem, RegexOptions.IgnoreCase) Then Return True
            Next
            Return False
        End Function

#End Region

#Region "Private Methods"

        ''' <summary>
        ''' The steps run in order: master switch, URI, TLS protocols, then the ping. Per-event
        ''' flags and name lists are read only if logging is still on after all of these, so when it
        ''' ends up off every event flag stays False.
        ''' </summary>
        Private Sub Initialize()

            Dim CheckLogging As String
            Dim xnConfig As Xml.XmlElement

            ' The section comes back as an XML element; its Enabled and WebServiceURI attributes
            ' and its Events/Event children drive everything below.
            xnConfig = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetSection("PADSSAuditLogging")

            ' Without the section every field keeps its default, so all flags are False and both
            ' lists stay empty.
            If xnConfig Is Nothing Then
                'Not configured to log PADSS Audit
            Else
                ' Text that Boolean.TryParse cannot read, or a missing attribute, turns logging off.
                CheckLogging = xnConfig.GetAttribute("Enabled")

                ' Boolean.TryParse accepts only "true" or "false" in any letter case, so values
                ' such as "1" or "yes" leave logging off.
                If Not Boolean.TryParse(CheckLogging, _LoggingEnabled) Then _LoggingEnabled = False

                _WebServiceURI = xnConfig.GetAttribute("WebServiceURI")
                ' An empty or missing URI turns logging off before the ping is tried.
                If _WebServiceURI.Length = 0 Then _LoggingEnabled = False

                'Make sure TLS1.2 protocol is supported.  The protocol should be found in the registry as described in the following knowledgebase article https://support.microsoft.com/en-us/kb/3140245
                System.Net.ServicePointManager.SecurityProtocol = CType(System.Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls12, System.Net.SecurityProtocolType)

                'First ping the web service to make sure that it is able to connect with 
                'the web service. Check if logging is enabled based on this.
                PingWebService()

                ' Returns here after a failed ping or when the master switch is off, before any
                ' event flag or name list is read.
                If Not _LoggingEnabled Then Exit Sub

                Dim xneTarget As Xml.XmlElement

                ' Each Event element's Name picks the flag that its Enabled attribute sets. Names
                ' are compared upper-cased, so their letter case in the config does not matter.
                ' Unknown names are ignored, and a later element with the same name overwrites the
                ' earlier flag.
                For Each xneTarget In xnConfig.SelectNodes("Events/Event")
                    Select Case xneTarget.GetAttribute("Name").ToUpper
                        Case "ENTERPRISEUSERAUTHENTICATIONREQUEST"
                            ' A missing or unreadable Enabled attribute sets the flag to False,
                            ' because TryParse writes False on failure.
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _EnterpriseUserAuthenticationRequestEnabled)
                        Case "ENTERPRISEUSERAUTHENTICATIONSUCCESSFUL"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _EnterpriseUserAuthenticationSuccessfulEnabled)
                        Case "ENTERPRISEUSERAUTHENTICATIONFAILURE"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _EnterpriseUserAuthenticationFailureEnabled)
                        Case "ENTERPRISEUSERPASSWORDRESET"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _EnterpriseUserPasswordResetEnabled)
                        Case "ENTERPRISEUSERPASSWORDCHANGE"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _EnterpriseUserPasswordChangeEnabled)
                        Case "BOESECURITYSETUP"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _BOESecuritySetupEnabled)
                        Case "PUBLISHSCREEN"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _PublishScreenEnabled)
                        Case "PUBLISHUSERLAYERASSEMBLY"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _PublishUserLayerAssemblyEnabled)
                        Case "PUBLISHUSERGENERATEDLAYERASSEMBLY"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _PublishUserGeneratedLayerAssemblyEnabled)
                        Case "SQLDML"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _SQLDMLEnabled)
                            ' The table list is read only when this event is enabled. A repeated,
                            ' enabled SQLDML element adds its tables to those already collected.
                            If _SQLDMLEnabled Then PopulateDMLTables(xneTarget)
                        Case "SQLDDL"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _SQLDDLEnabled)
                        Case "SQLSTOREDPROCEDURE"
                            Boolean.TryParse(xneTarget.GetAttribute("Enabled"), _SQLStoredProcedureEnabled)
                            ' The same rule applies to the stored procedure list.
                            If _SQLStoredProcedureEnabled Then PopulateStoredProcedures(xneTarget)
                    End Select
                Next
            End If
        End Sub

        ''' <summary>
        ''' Calls Ping at the configured URI and keeps logging on only if Ping returns True; any
        ''' exception, such as an unreachable host, turns logging off. The debug message is written
        ''' whenever logging ends up off, including when it was already off before this call.
        ''' </summary>
        Private Sub PingWebService()
            Dim oWebService As PADSSAuditLoggingWebService.PADSSAuditLogging
            Try
                If _LoggingEnabled Then
                    oWebService = New PADSSAuditLoggingWebService.PADSSAuditLogging
                    oWebService.Url = _WebServiceURI
                    _LoggingEnabled = oWebService.Ping
                End If
            Catch ex As Exception
                _LoggingEnabled = False
            Finally
                If Not _LoggingEnabled Then
                    System.Diagnostics.Debug.WriteLine("Could not connect the PADSS Audit Logging Web Service : " & _WebServiceURI)
                End If
            End Try
        End Sub

        Private Sub PopulateDMLTables(ByVal xnTables As Xml.XmlNode)
            Dim xneTable As Xml.XmlElement
            For Each xneTable In xnTables.SelectNodes("Tables/Table")
                ' A Table element with no Name adds an empty pattern, and an empty pattern matches
                ' every table name.
                _DMLTables.Add(xneTable.GetAttribute("Name").ToUpper)
            Next
        End Sub

        Private Sub PopulateStoredProcedures(ByVal xnTables As Xml.XmlNode)
            Dim xneTable As Xml.XmlElement
            For Each xneTable In xnTables.SelectNodes("StoredProcedures/StoredProcedure")
                ' As with tables, a missing Name adds an empty pattern that matches every
                ' procedure name.
                _StoredProcedures.Add(xneTable.GetAttribute("Name").ToUpper)
            Next
        End Sub


#End Region

    End Class

#Region "SQLParser Class"

    ''' <summary>
    ''' For one SQL statement or one typed query request, works out the audit event type, the
    ''' identifier (a table or procedure name), the details text, and whether the shared
    ''' configuration wants the event logged. All the work is done in the constructor; the
    ''' properties only return the results.
    ''' </summary>
    Public Class SQLParser

#Region "Private Variables"

        Private _EventIdentifierCode As String
        Private _EventDetails As String
        Private _EventType As EventType

        ''' <summary>
        ''' Stays False unless a parse step finds a watched table, a watched procedure or an enabled
        ''' DDL event; callers send nothing while it is False.
        ''' </summary>
        Private _IsLoggingEnabled As Boolean
#End Region

#Region "Constructor"
        ''' <summary>
        ''' The raw SQL is kept as the details exactly as given, and Parse reads that same text to
        ''' pick the event type and identifier.
        ''' </summary>
        Public Sub New(ByVal SQL As String)
            _EventIdentifierCode = String.Empty
            _EventDetails = SQL
            Parse()
        End Sub

        ''' <summary>
        ''' The details stay empty unless the request is chosen for logging; in that case Parse
        ''' fills them from the request's SQL with parameter values substituted.
        ''' </summary>
        Public Sub New(QueryRequest As IQueryRequest)
            _EventIdentifierCode = String.Empty
            Parse(QueryRequest)
        End Sub
#End Region


#Region "Properties"

        Public ReadOnly Property IsLoggingEnabled() As Boolean
            Get
                Return _IsLoggingEnabled
            End Get
        End Property

        Public ReadOnly Property EventIdentifierCode() As String
            Get
                Return _EventIdentifierCode
            End Get
        End Property

        Public ReadOnly Property EventDetails() As String
            Get
                Return _EventDetails
            End Get
        End Property

        Public ReadOnly Property EventType() As EventType
            Get
                Return _EventType
            End Get
        End Property

#End Region

#Region "Private methods - Parsing SQL"
        Private Sub Parse(ByVal QueryRequest As IQueryRequest)
            ' A plain SelectRequest is skipped. A select-type request that also implements
            ' IUpdateRequest or IDeleteRequest goes on to the checks below.
            If (TypeOf QueryRequest.Request Is SelectRequest AndAlso
                Not TypeOf QueryRequest.Request Is IUpdateRequest AndAlso
                Not TypeOf QueryRequest.Request Is IDeleteRequest) Then
                'Not a setting, updating or deleting SELECT request so ignore
                Exit Sub
            End If

            'Set Event Identifier Code
            If Not String.IsNullOrEmpty(QueryRequest.Request.Name) Then _EventIdentifierCode = QueryRequest.Request.Name

            ' The stored procedure type is set only when that switch is on. The name taken from
            ' Request.Name is then matched against the procedure patterns; an empty name matches
            ' only patterns that accept empty text.
            If TypeOf QueryRequest.Request Is StoredProcedureRequest Then
                'Stored Procedure
                If PADSSAuditLoggingService.ConfigurationManager.IsSQLStoredProcedureEnabled Then
                    _EventType = EventType.SQLStoredProcedure
                    'Get Identifier Code, and check enabled
                    If PADSSAuditLoggingService.ConfigurationManager.IsSPLoggingEnabled(_EventIdentifierCode) Then _IsLoggingEnabled = True
                End If
            End If

            ' The DML type is set even when DML logging is off, and the request name is treated as
            ' the table name. The checks are independent, so a request that matches more than one
            ' gets the event type of the last match, and once any check turns logging on it stays
            ' on.
            If TypeOf QueryRequest.Request Is UpdateRequest OrElse TypeOf QueryRequest.Request Is InsertRequest OrElse TypeOf QueryRequest.Request Is DeleteRequest Then
                'SQL DML
                _EventType = EventType.SQLDML
                If PADSSAuditLoggingService.ConfigurationManager.IsSQLDMLEnabled Then
                    'get the table name
                    If PADSSAuditLoggingService.ConfigurationManager.IsDMLLoggingEnabled(_EventIdentifierCode) Then _IsLoggingEnabled = True
                End If
            End If

            If TypeOf QueryRequest.Request Is IDDLRequest Then
                'SQL DDL
                _EventType = EventType.SQLDDL
                ' DDL requests are logged whenever the DDL switch is on; no name list applies to
                ' them.
                If PADSSAuditLoggingService.ConfigurationManager.IsSQLDDLEnabled Then _IsLoggingEnabled = True
            End If

            'If IsLoggingEnabled = True then populate EventDetails
            If _IsLoggingEnabled Then
                'Populate SQL
                _EventDetails = QueryRequest.Request.SQL

                'Populate parameters
                Try
                    ' Replaces each parameter name in the SQL text with its formatted value. For
                    ' example, "UPDATE Orders SET Qty = @qty WHERE ID = @id" with @qty = 3 and @id
                    ' = 17 becomes "UPDATE Orders SET Qty = 3 WHERE ID = 17". If an exception
                    ' occurs, substitution stops and the replacements already made are kept.
                    For Each oParamItem As IParameterItem In QueryRequest.Request.Parameters
                        _EventDetails = _EventDetails.Replace(oParamItem.ParameterName, GetParamValue(oParamItem.ParameterValue))
                    Next

                    ' Update requests carry a second set of parameters for the values being
                    ' written; these are substituted the same way, after the general parameters.
                    If TypeOf QueryRequest.Request Is IUpdateRequest Then
                        For Each oParamItem As IParameterItem In CType(QueryRequest.Request, IUpdateRequest).UpdateParameters
                            _EventDetails = _EventDetails.Replace(oParamItem.ParameterName, GetParamValue(oParamItem.ParameterValue))
                        Next
                    End If
                Catch ex As Exception
                    'Ignore errors reading parameters.
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Formats a parameter value as SQL-like text for the details. DBNull becomes NULL. Short,
        ''' Integer, Long, Double and Decimal values are written unquoted through ToString, so the
        ''' current culture decides the decimal separator. Dates are quoted in month/day/year
        ''' hour:minute:second form, and the "/" there follows the culture's date separator.
        ''' Booleans, Single, Byte and every other type are quoted, for example 'True'. A Nothing
        ''' value throws on ToString, and the caller's Try catches it.
        ''' </summary>
        Private Shared Function GetParamValue(oValue As Object) As String
            If oValue Is DBNull.Value Then
                Return "NULL"
            ElseIf TypeOf oValue Is Short OrElse TypeOf oValue Is Integer OrElse TypeOf oValue Is Long Then
                Return String.Format("{0}", oValue.ToString)
            ElseIf TypeOf oValue Is Double OrElse TypeOf oValue Is Decimal Then
                Return String.Format("{0}", oValue.ToString)
            ElseIf TypeOf oValue Is DateTime Then
                Return String.Format("'{0}'", CDate(oValue).ToString("MM/dd/yyyy HH:mm:ss"))
            ElseIf TypeOf oValue Is Boolean Then
                Return String.Format("'{0}'", oValue.ToString)
            Else
                Return String.Format("'{0}'", oValue.ToString)
            End If
        End Function

        Private Sub Parse()

            ' Statements that begin with SELECT, SET or GRANT, or that contain exec('set or
            ' exec('grant, are never logged. The ^ anchors need the keyword at the very start of
            ' the text, and no trimming is done first.
            If Regex.IsMatch(_EventDetails, "^\bselect\b|^\bset\b|^\bgrant\b|\bexec\b\s*[\(]\s*\'\b(?:set|grant)\b", RegexOptions.IgnoreCase Or RegexOptions.IgnorePatternWhitespace) Then
                'Ignore SELECT SET GRANT
                Exit Sub
            End If

            Dim Results As MatchCollection
            Dim RemoveJunk As Regex

            ' Splits the text into words. For example, "INSERT INTO Orders (ID) VALUES (1)" gives
            ' INSERT, INTO, Orders, ID, VALUES, 1. A word followed by a dot, such as the schema in
            ' dbo.Orders or [dbo].[Orders], is left out, so the table or procedure name keeps its place.
            RemoveJunk = New Regex("\b\w+\b(?!\]?\.)", RegexOptions.IgnoreCase Or RegexOptions.IgnorePatternWhitespace)

            ' The word list drives the identifier lookups below; each lookup checks Count before
            ' reading an index.
            Results = RemoveJunk.Matches(_EventDetails)

            'Set Event Identifier Code
            'The object used to parse the table name

            If PADSSAuditLoggingService.ConfigurationManager.IsSQLDMLEnabled AndAlso Regex.IsMatch(_EventDetails, "^\binsert\b|^\bupdate\b|^\bdelete\b|\bexec\b\s*[\(]\s*\'\b(?:insert|update|delete)\b", RegexOptions.IgnoreCase Or RegexOptions.IgnorePatternWhitespace) Then
                ' The DML branch needs the DML switch plus text that starts with INSERT, UPDATE or
                ' DELETE, or holds one of them inside exec('...'); with the DML switch off, such
                ' statements fall to the stored procedure branch. Text that matches only through
                ' the exec('...') form reaches none of the three lookups below, so the identifier
                ' stays empty and the final check leaves logging off.
                _EventType = EventType.SQLDML
                'if insert: check SQL[0]="INSERT" SQL[1]="INTO", identifier is in SQL[2]
                'if update: check SQL[0]="UPDATE", identifier is in SQL[1]
                'if delete: check SQL[0]="DELETE" check SQL[1]="FROM", identifier is in SQL[2]

                'Insert
                If Results.Count >= 3 AndAlso Regex.IsMatch(_EventDetails, "\b^insert\b", RegexOptions.IgnoreCase Or RegexOptions.IgnorePatternWhitespace) Then
                    ' For example, "INSERT INTO dbo.Orders (ID) VALUES (1)" gives INSERT, INTO,
                    ' Orders, so the identifier is Orders; "INSERT Orders VALUES (1)" has no INTO
                    ' and takes the second word.
                    If Results(1).Value.ToUpper = "INTO" Then
                        _EventIdentifierCode = Results(2).Value
                    Else
                        _EventIdentifierCode = Results(1).Value
                    End If
                End If

                'Update
                If Results.Count >= 2 AndAlso Regex.IsMatch(_EventDetails, "\b^update\b", RegexOptions.IgnoreCase Or RegexOptions.IgnorePatternWhitespace) Then
                    ' For example, "UPDATE [dbo].[Orders] SET Qty = 1" gives UPDATE, Orders, SET,
                    ' so the identifier is Orders.
                    _EventIdentifierCode = Results(1).Value
                End If

                'Delete
                If Results.Count >= 3 AndAlso Regex.IsMatch(_EventDetails, "\b^delete\b", RegexOptions.IgnoreCase Or RegexOptions.IgnorePatternWhitespace) Then
                    ' For example, "DELETE FROM Orders WHERE ID = 1" takes the third word, Orders,
                    ' while "DELETE Orders WHERE ID = 1" takes the second.
                    If Results(1).Value.ToUpper = "FROM" Then
                        _EventIdentifierCode = Results(2).Value
                    Else
                        _EventIdentifierCode = Results(1).Value
                    End If
                End If

                'Check logging
                If Not String.IsNullOrEmpty(_EventIdentifierCode) AndAlso PADSSAuditLoggingService.ConfigurationManager.IsDMLLoggingEnabled(_EventIdentifierCode.ToUpper) Then
                    ' Reached only when the identifier is non-empty and, once upper-cased, is
                    ' matched by a configured table pattern.
                    _IsLoggingEnabled = True
                End If
            ElseIf PADSSAuditLoggingService.ConfigurationManager.IsSQLStoredProcedureEnabled Then
                ' When the stored procedure switch is on, any statement that was not skipped and
                ' not taken by the DML branch is treated as a procedure call, including DDL text
                ' or DML text with the DML switch off. With neither switch on, parsing ends with
                ' logging off.
                _EventType = EventType.SQLStoredProcedure

                'Get the procedure name
                If Results.Count > 1 AndAlso Regex.IsMatch(_EventDetails, "\b^exec(?:ute)?\b", RegexOptions.IgnoreCase) Then
                    ' If the text starts with EXEC or EXECUTE, the next word is the procedure
                    ' name: "EXEC dbo.usp_GetOrders @id = 5" gives EXEC, usp_GetOrders, id, 5, so
                    ' the identifier is usp_GetOrders. Otherwise the first word is used, so
                    ' "usp_GetOrders 5" also gives usp_GetOrders.
                    _EventIdentifierCode = Results(1).Value
                ElseIf Results.Count > 0 Then
                    _EventIdentifierCode = Results(0).Value
                End If

                'Check logging
                If Not String.IsNullOrEmpty(_EventIdentifierCode) AndAlso PADSSAuditLoggingService.ConfigurationManager.IsSPLoggingEnabled(_EventIdentifierCode.ToUpper) Then
                    ' Set only for a non-empty name that, once upper-cased, a configured procedure
                    ' pattern matches.
                    _IsLoggingEnabled = True
                End If
            End If

        End Sub
#End Region

    End Class

#End Region


End Namespace
