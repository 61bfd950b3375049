Namespace ExecutionEnvironment.Security
	''' <summary>
	''' Provides secure assembly loading.
	''' </summary>
	Public Class DummyAssemblyLoadingStrategy
		Implements ISecureAssemblyLoadingStrategy

		#Region "ISecureAssemblyLoadingStrategy Members"
		''' <summary>
		''' Checks the signature of an assembly.
		''' </summary>
		''' <param name="assembly">The assembly to be checked.</param>
		Public Sub CheckAssembly(ByVal assembly As System.Reflection.Assembly) Implements ISecureAssemblyLoadingStrategy.CheckAssembly
			' do nothing
		End Sub

		''' <summary>
		''' Loads an assembly by the name taken from the file path.
		''' </summary>
		''' <param name="path">The path to the file.</param>
		''' <returns>The loaded assembly.</returns>
		Public Function LoadAssembly(ByVal path As String) As System.Reflection.Assembly Implements ISecureAssemblyLoadingStrategy.LoadAssembly
			' Only the file name without its extension is kept, so the directory is ignored.
			' "C:\x\Foo.dll" loads "Foo" wherever Assembly.Load probing finds it.
			Dim assemblyName As String = System.IO.Path.GetFileNameWithoutExtension(path)

			' This throws FileNotFoundException when probing cannot find the assembly.
			Dim assembly As System.Reflection.Assembly = System.Reflection.Assembly.Load(assemblyName)

			Return assembly
		End Function
		#End Region
	End Class

	''' <summary>
	''' Provides global access to the assembly loading strategy.
	''' </summary>
	Public Class SecureAssemblyLoadingUtility

		Private Sub New()

		End Sub

		''' <summary>
		''' This starts as Nothing and must be assigned before any assembly is loaded through it.
		''' </summary>
		Private Shared val_SecureAssemblyLoadingStrategy As ISecureAssemblyLoadingStrategy
		Private Shared val_SecureAssemblyLoadingStrategyLock As New Object

		''' <summary>
		''' The strategy used to load assemblies.
		''' </summary>
		Public Shared Property SecureAssemblyLoadingStrategy() As ISecureAssemblyLoadingStrategy
			Get
				' The lock makes an assignment from one thread visible to readers on others.
				SyncLock val_SecureAssemblyLoadingStrategyLock
					Return val_SecureAssemblyLoadingStrategy
				End SyncLock
			End Get
			Set(ByVal Value As ISecureAssemblyLoadingStrategy)
				SyncLock val_SecureAssemblyLoadingStrategyLock
					val_SecureAssemblyLoadingStrategy = Value
				End SyncLock
			End Set
		End Property
	End Class
End Namespace
