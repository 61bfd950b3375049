Imports System.Threading
Imports System.Runtime.Remoting.Messaging
Imports CALNENIX.ApplicationSettings.DotNetConfigurationSettingsProxy

Namespace ApplicationSettings
	''' <summary>
	''' Provides global access to configuration settings.
	''' </summary>
	Public Class GlobalConfigurationSettingsContainer

		Private Sub New()

		End Sub

		''' <summary>
		''' Stores the reference to the configuration settings.
		''' </summary>
		Private Shared _ConfigurationSettings As IConfigurationSettings = _
			New DotNetConfigurationSettings()
		''' <summary>
		''' Returns the reference to the configuration settings.
		''' </summary>
		Public Shared Property ConfigurationSettings() As IConfigurationSettings
			Get
				' The lock makes a replacement made by a setup strategy visible to other threads.
				' Callers that already hold the old reference keep using it. The default instance
				' means this is never Nothing unless Nothing is assigned.
				SyncLock _ConfigurationSettingsLock
					Return _ConfigurationSettings
				End SyncLock
			End Get
			Set(ByVal Value As IConfigurationSettings)
				SyncLock _ConfigurationSettingsLock
					_ConfigurationSettings = Value
				End SyncLock
			End Set
		End Property ' ConfigurationSettings

		''' <summary>
		''' The lock for the configuration settings.
		''' </summary>
		Private Shared _ConfigurationSettingsLock As New Object
	End Class ' GlobalConfigurationSettingsContainer
End Namespace
