Imports System.Runtime.Serialization

Namespace Security.Network
''' <summary>
''' Represents an exception that occurred within a Milerel security layer. 
''' </summary>
<Serializable()> _
Public Class InvalidAccessTokenException : Inherits ApplicationSecurityException


   Public Sub New()
      MyBase.New("Security check failed: invalid access token.")
   End Sub
   ''' <summary>
   ''' Initializes a new instance of the CALNENIX.Security.Network.InvalidAccessTokenException class.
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
