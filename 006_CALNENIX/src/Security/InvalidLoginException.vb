Imports System.Runtime.Serialization

Namespace Security
''' <summary>
''' Represents an exception that occurred within a Milerel security layer. 
''' </summary>
<Serializable()> _
Public Class InvalidLoginException : Inherits ApplicationSecurityException

   ''' <summary>
   ''' Initializes a new instance of the CALNENIX.Security.InvalidLoginException class. 
   ''' </summary>
   ''' <param name="message">A description of the exception.</param>
   Public Sub New(ByVal message As String)
      MyBase.New(message)
   End Sub

   ''' <summary>
   ''' Initializes a new instance of the CALNENIX.Security.InvalidLoginException class.
   ''' </summary>
   ''' <param name="message">The message.</param>
   ''' <param name="inner">The inner.</param>
   Public Sub New(ByVal message As String, ByVal inner As Exception)
      MyBase.New(message, inner)
   End Sub

   Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
   End Sub


End Class

End Namespace
