Imports System.IO
Imports System.Security.Cryptography
Imports CALNENIX.ExecutionEnvironment.Security

Namespace [Shared].Algorithms
	''' <summary>
	''' Provides a set of useful functions.
	''' </summary>
	Public NotInheritable Class GeneralUtilityFunctions

		Private Sub New()

		End Sub

		''' <summary>
		''' Compares two byte buffers.
		''' </summary>
		''' <param name="buffer1">The first byte buffer to be compared.</param>
		''' <param name="buffer2">The second byte buffer to be compared.</param>
		''' <returns>The flag indicating if byte buffers are equal.</returns>
		Public Shared Function CompareByteBuffers(ByVal buffer1() As Byte, ByVal buffer2() As Byte) As Boolean
			' The lengths are compared first so the loop never indexes past the shorter buffer. A
			' Nothing buffer throws. The loop returns at the first byte that differs.
			If buffer1.Length <> buffer2.Length Then
				Return False
			End If

			For i As Integer = 0 To buffer1.Length - 1
				If buffer1(i) <> buffer2(i) Then
					Return False
				End If
			Next i

			Return True
		End Function

		''' <summary>
		''' Merges the parts of a path and returns a combined path.
		''' </summary>
		''' <param name="paths">The parts of a path to be combined.</param>
		''' <returns>The combined path.</returns>
		Public Shared Function CombinePaths(ByVal ParamArray paths() As String) As String
			' An empty argument list returns Nothing, not an empty string.
			If paths.Length <= 0 Then
				Return Nothing
			End If
			Dim combinedPath As String = paths(0)
			For i As Integer = 1 To paths.Length - 1
				' Path.Combine drops the earlier parts when a later part is rooted: ("C:\a",
				' "D:\b") gives "D:\b".
				combinedPath = Path.Combine(combinedPath, paths(i))
			Next
			Return combinedPath
		End Function

		''' <summary>
		''' Copies one stream to another.
		''' </summary>
		''' <param name="input">The input stream.</param>
		''' <param name="output">The output stream.</param>
		Public Shared Sub CopyStreamToStream(ByVal input As Stream, ByVal output As System.IO.Stream)
			input.CopyTo(output)
		End Sub

		''' <summary>
		''' Copies one stream to another.
		''' </summary>
		''' <param name="input">The input stream.</param>
		''' <param name="output">The output stream.</param>
		''' <param name="size">The expected size of the stream.</param>
		Public Shared Sub CopyStreamToStream(ByVal input As Stream, ByVal output As System.IO.Stream, ByVal size As Long)
			' Reads no further than size bytes, so the input may hold more data after them.
			Dim buffer(8191) As Byte
			While size > 0
				Dim read As Integer = input.Read(buffer, 0, CInt(Math.Min(buffer.Length, size)))
				If read <= 0 Then
					Throw New EndOfStreamException()
				End If
				output.Write(buffer, 0, read)
				size -= read
			End While
		End Sub

		''' <summary>
		''' Instantiates the instance of the supplied class.
		''' </summary>
		''' <param name="fullPathToAssembly">The path to the assembly on the local disk.</param>
		''' <param name="className">The name of the class.</param>
		''' <param name="args">The constructor arguments.</param>
		''' <returns>The class instance.</returns>
		''' <exception cref="ArgumentException">Thrown if args cannot be applied to the constructor of the supplied class.</exception>
		''' <exception cref="MissingMethodException">The constructor matching exactly sames requested arguments cannot be found.</exception>
		''' <exception cref="TargetInvocationException">The constructor has thrown an exception.</exception>
		''' <exception cref="MemberAccessException">The class's constructors cannot be accessed by the caller.</exception>
		''' <exception cref="TypeLoadException">The class with specified name does not exist in an assembly.</exception>
		Public Shared Function InstantiateClassInstance(ByVal fullPathToAssembly As String, ByVal className As String, ByVal ParamArray args() As Object) As Object
			' This needs SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy to be assigned
			' first.
			Dim assembly As System.Reflection.Assembly = SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy.LoadAssembly(fullPathToAssembly)
			' The className must include its namespace, because Assembly.GetType returns Nothing
			' when the type is not found. The constructor is chosen by the runtime types of args.
			Return Activator.CreateInstance(assembly.[GetType](className), args)
		End Function

		''' <summary>
		''' Generates an array of bytes to be used as Salt.
		''' </summary>
		''' <returns>The array of bytes.</returns>
		Public Shared Function GenerateSalt() As Byte()
			' The cast relies on the default RandomNumberGenerator on .NET Framework being
			' RNGCryptoServiceProvider.
			Dim rngProvider As RNGCryptoServiceProvider = DirectCast(RandomNumberGenerator.Create(), RNGCryptoServiceProvider)

			' Random.Next(256) gives 0 to 255, so the salt is 256 to 511 bytes long.
			Dim numberOfSaltBytes As Integer = 256 + (New Random()).Next(256)
			Dim saltByteArray() As Byte = DirectCast(Array.CreateInstance(GetType(Byte), numberOfSaltBytes), Byte())
			rngProvider.GetBytes(saltByteArray)

			Return saltByteArray
		End Function

		''' <summary>
		''' Gets a string value for database value.
		''' </summary>
		''' <param name="value">The value.</param>
		''' <returns>The string value.</returns>
		Public Shared Function DbValueToString(ByVal value As Object) As String
			' Nothing and DBNull both become an empty string, so callers cannot tell them apart
			' from a stored empty string.
			If value Is Nothing Then
				Return String.Empty
			ElseIf TypeOf value Is DBNull Then
				Return String.Empty
			Else
				Return value.ToString()
			End If
		End Function
	End Class
End Namespace
