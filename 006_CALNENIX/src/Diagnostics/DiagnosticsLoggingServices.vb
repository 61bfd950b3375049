Imports System.Text
Imports System.Net
Imports System.Reflection
Imports System.Net.Mail
Imports System.Diagnostics
Imports CALNENIX.ApplicationSettings

Namespace Diagnostics
	''' <summary>
	''' Supports logging functionality of the executable.
	''' </summary>
	Public Class DiagnosticsLoggingServices

		#Region "Private methods"
		''' <summary>
		''' Synchronization root for lazy initialization.
		''' </summary>
		Private Shared _val_SettingsLock As New Object

		''' <summary>
		''' Gathers information about the computer machine.
		''' </summary>
		''' <returns>The machine and process description.</returns>
		Public Shared Function GatherMachineInformation() As String
			Dim sb As StringBuilder = New StringBuilder()


			' Every line ends with Environment.NewLine, so the result can be appended straight
			' into a log or mail body.
			sb.AppendFormat("Machine Name: {0}" + Environment.NewLine, Environment.MachineName)

			' A DNS failure does not stop the report; the error text is written in place of the
			' addresses.
			Try
				For Each obj In Dns.GetHostEntry(Environment.MachineName).AddressList
					sb.AppendFormat("Machine IP Address: {0}" + Environment.NewLine, obj.ToString())
				Next
			Catch ex As Exception
				sb.AppendFormat("Machine IP Address cannot be resolved: {0}" + Environment.NewLine, ex.ToString())
			End Try

			sb.AppendFormat("Machine Domain Name: {0}" + Environment.NewLine, Environment.UserDomainName)
			sb.AppendFormat("Process Name: {0}" + Environment.NewLine, DiagnosticsLoggingServices.ApplicationName)
			sb.AppendFormat("Base Directory: {0}" + Environment.NewLine, AppDomain.CurrentDomain.BaseDirectory)

			' write assemblies info
			For Each assembly As Assembly In AppDomain.CurrentDomain.GetAssemblies()
				' Location throws NotSupportedException for dynamic assemblies. The catch is per
				' assembly, so the listing goes on.
				Try
					sb.AppendFormat("Loaded assembly {0} at {1}" + Environment.NewLine, assembly.FullName, assembly.Location)
				Catch ex As NotSupportedException
					sb.AppendFormat("Assembly {0} location is not available in a dynamic environment." + Environment.NewLine, assembly.FullName)
				End Try
			Next

			sb.AppendFormat("Command Line: {0}" + Environment.NewLine, Environment.CommandLine)
			sb.AppendFormat("Current Directory: {0}" + Environment.NewLine, Environment.CurrentDirectory)
			sb.AppendFormat("OS Version: {0}" + Environment.NewLine, Environment.OSVersion.ToString())

			sb.AppendFormat("User Name: {0}" + Environment.NewLine, Environment.UserName.ToString())
			sb.AppendFormat("CLR Version: {0}" + Environment.NewLine, Environment.Version.ToString())

			Return sb.ToString()
		End Function

		''' <summary>
		''' Sends e-mail based on message text and message subject.
		''' </summary>
		''' <param name="MessageText">System App Exception message text.</param>
		''' <param name="MessageSubject">Message subject.</param>
		Public Shared Sub SendEmail(ByVal MessageText As String, ByVal MessageSubject As String)
			Dim Client As SmtpClient
			Dim Message As MailMessage = Nothing

			' Only Host comes from appSettings. Port and credentials stay at the SmtpClient
			' defaults, which are read from the mailSettings configuration if any is present.
			Client = New SmtpClient()
			Try

			' Get the mail server computer name
			Client.Host = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue(DiagnosticsSettings.DiagnosticsMailServer)

			' Create a new mail message object
			Message = New MailMessage()

			' Set the mail priority and addresses
			With Message
				.Priority = MailPriority.High
				' All four Diagnostics.Mail* keys must be present. A missing value comes back as
				' Nothing and makes the address constructor or Add throw.
				.From = New MailAddress(GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue(DiagnosticsSettings.DiagnosticsMailFrom))
				' To and CC each accept a comma-separated list of addresses.
				.[To].Add(GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue(DiagnosticsSettings.DiagnosticsMailTo))
				.CC.Add(GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue(DiagnosticsSettings.DiagnosticsMailCC))
			End With

			' Set the mail message subject and message body text
			Dim applicationSoftLinkName As String = ApplicationName & " On " & System.Environment.MachineName
			' The subject is the caller's subject after the AppDomain friendly name plus the machine
			' name, for example "Service.exe On HOST1: Import stopped".
			Message.Subject = applicationSoftLinkName & ": " & MessageSubject
			Message.Body = MessageText

			' Send the message
			Client.Send(Message)
			Finally
				If Message IsNot Nothing Then Message.Dispose()
				Client.Dispose()
			End Try
			Client = Nothing
			Message = Nothing
		End Sub	' SendEmail
		#End Region

		#Region "Public methods"

		''' <summary>
		''' Provides the access to the system's event log.
		''' </summary>
		Public Shared ReadOnly Property ApplicationEventLog() As EventLog
			Get

				SyncLock SyncRoot
					If _val_ApplicationEventLog Is Nothing Then
						' WriteEntry registers the source on first use if it does not exist yet,
						' and that needs administrative rights.
						_val_ApplicationEventLog = New EventLog("Application")
						_val_ApplicationEventLog.Source = ApplicationName
					End If
				End SyncLock

				Return _val_ApplicationEventLog

			End Get
		End Property
		Private Shared _val_ApplicationEventLog As EventLog

		''' <summary>
		''' Returns lock object
		''' </summary>
		Public Shared ReadOnly Property SyncRoot() As Object
			Get
				' The same lock object guards the lazy event log creation.
				Return _val_SettingsLock
			End Get
		End Property	' SyncRoot

		''' <summary>
		''' Returns class application name
		''' </summary>
		Public Shared ReadOnly Property ApplicationName() As String
			Get
				' For the default AppDomain this is usually the executable's file name, for
				' example "Service.exe".
				Return AppDomain.CurrentDomain.FriendlyName
			End Get
		End Property	' ApplicationName

		''' <summary>
		''' Logs an INFORMATIONAL event.
		''' </summary>
		''' <param name="strMessage">Message text.</param>
		''' <param name="nEntryType">Entry type.</param>
		Public Shared Sub LogInfo(ByVal strMessage As String, Optional ByVal nEntryType As EventLogEntryType = EventLogEntryType.Information)
			' The event ID is always 0.
			ApplicationEventLog.WriteEntry(strMessage, nEntryType, 0)
		End Sub	' LogInfo
		#End Region
	End Class

	'**************************************************************************************************
	''' <summary>
	''' Utility class containin setting names.
	''' </summary>
	Public Class DiagnosticsSettings
		#Region "Public constants"
		''' <summary>
		''' These are appSettings keys, read through IConfigurationSettings.GetValue.
		''' </summary>
		Public Const DiagnosticsMailServer As String = "Diagnostics.MailServer"
		Public Const DiagnosticsMailFrom As String = "Diagnostics.MailFrom"
		Public Const DiagnosticsMailTo As String = "Diagnostics.MailTo"
		Public Const DiagnosticsMailCC As String = "Diagnostics.MailCC"
		#End Region
	End Class	'DiagnosticsSettings
	'**************************************************************************************************
End Namespace
