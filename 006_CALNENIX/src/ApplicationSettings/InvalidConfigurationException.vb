Imports System.Runtime.Serialization

Namespace ApplicationSettings
	''' <summary>
	''' Occurs in deserialization of the item loaded from a configuration file.
	''' </summary>
	<Serializable()> _
	Public Class InvalidConfigurationException
		Inherits ApplicationException
		''' <summary>
		''' Creates an instance of an exception.
		''' </summary>
		''' <param name="message">The exception's message.</param>
		Public Sub New(ByVal message As String)
			' This derives from ApplicationException, so handlers that catch ApplicationException
			' also catch it.
			MyBase.New(message)
		End Sub

		''' <summary>
		''' Creates an instance of an exception with inner exception.
		''' </summary>
		''' <param name="message">The exception's message.</param>
		''' <param name="inner">The inner exception.</param>
		Public Sub New(ByVal message As String, ByVal inner As Exception)
			MyBase.New(message, inner)
		End Sub

		''' <summary>
		''' Creates an instance of an exception with serialization info and streaming context.
		''' </summary>
		Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			' Together with the Serializable attribute, this constructor lets the exception cross
			' AppDomain and remoting boundaries.
			MyBase.New(info, context)
		End Sub

	End Class
End Namespace
