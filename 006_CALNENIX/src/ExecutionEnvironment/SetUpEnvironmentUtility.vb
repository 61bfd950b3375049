' Reads the ExecutionEnvironment section from the global configuration settings and runs each
' SetupStrategy child element in document order. For each element, it loads the assembly through
' the current secure assembly loading strategy, creates the named class with its parameterless
' constructor, and calls that object's SetUp. The first failure stops the loop, so later
' strategies never run. The loading strategy property starts as Nothing, so it has to be assigned
' before SetUp is called, or every strategy fails.
Imports System.Reflection
Imports System.Xml
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Diagnostics
Imports CALNENIX.ExecutionEnvironment.Security

Namespace ExecutionEnvironment
	''' <summary>
	''' Helps to organize the environment setup of the executable/library.
	''' </summary>
	Public Class SetUpEnvironmentUtility

		Private Sub New()

		End Sub

		''' <summary>
		''' Sets up the environment of the executable.
		''' </summary>
		''' <exception cref="InvalidConfigurationException">Thrown if the configuration
		''' is incorrect.</exception>
		Public Shared Sub SetUp()
			' get the execution environment section
			Dim eeSection As XmlNode = _
				GlobalConfigurationSettingsContainer.ConfigurationSettings.GetSection("ExecutionEnvironment")

            ' If the ExecutionEnvironment element is absent, eeSection is Nothing and this throws
            ' a NullReferenceException outside the Try, so nothing is logged.
            For Each strategy As XmlElement In eeSection.SelectNodes("./SetupStrategy")
                ' check the parameters supplied
                If Not strategy.HasAttribute("Path") Then
                    ' This check and the Name check below sit outside the Try, so a missing
                    ' attribute throws without being logged.
                    Throw New InvalidConfigurationException([String].Format("The path to the assembly is expected to be supplied with the setup strategy: {0}", strategy.OuterXml))
                End If
                If Not strategy.HasAttribute("Name") Then
                    Throw New InvalidConfigurationException([String].Format("The name of the class is expected to be supplied with the setup strategy: {0}", strategy.OuterXml))
                End If

                Dim pathToAssembly As String = strategy.Attributes("Path").Value
                Dim setUpStrategyName As String = strategy.Attributes("Name").Value

                Dim assembly As System.Reflection.Assembly = Nothing
                Dim strategyObject As Object = Nothing

                Try
                    ' load the assembly using the infrastructure
                    assembly = SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy.LoadAssembly(pathToAssembly)

                    ' Name must be namespace-qualified, because GetType returns Nothing for an
                    ' unknown name and CreateInstance then throws.
                    strategyObject = System.Activator.CreateInstance(assembly.[GetType](setUpStrategyName))

                    ' if the object supports IConfigurableSetupStrategy - setup it
                    Dim iconfigSetupStrategy As IConfigurableSetupStrategy = TryCast(strategyObject, IConfigurableSetupStrategy)

                    ' A class implementing both interfaces gets only SetUp(strategy), because this
                    ' check comes first.
                    If iconfigSetupStrategy IsNot Nothing Then
                        iconfigSetupStrategy.SetUp(strategy)
                    Else
                        ' if the object supports IEnvironmentSetupStrategy - setup it
                        Dim setupStrategy As IEnvironmentSetupStrategy = TryCast(strategyObject, IEnvironmentSetupStrategy)

                        If setupStrategy IsNot Nothing Then
                            setupStrategy.SetUp()
                        Else
                            ' otherwise, throw an exception
                            Throw New InvalidConfigurationException([String].Format("The setup strategy {0} from assembly {1} must support either IEnvironmentSetupStrategy or IConfigurableSetupStrategy.", setUpStrategyName, pathToAssembly))
                        End If
                    End If
                Catch ex As Exception
                    ' This also logs the unsupported-interface exception thrown inside the Try.
                    DiagnosticsServices.DiagnosticsLogging.[Error](DiagnosticsEventCategory.GenericTracing, ex, "Environment strategy {0} from assembly {1} cannot be set up.", setUpStrategyName, pathToAssembly)
                    ' A bare Throw keeps the original stack trace.
                    Throw
                End Try
            Next
		End Sub	'SetUp
	End Class
End Namespace
