Imports CALNENIX.Security.Network

Namespace Security.Authentication
''' <summary>
''' Supplies the identity and password a client sends to the server at logon.
''' </summary>
Public Interface ISeatInformationProvider

	''' <summary>
	''' Returns the seat information to be sent to the server when logging on. 
	''' </summary>
	Function GetSeatInformation() As SeatInformation

	''' <summary>
	''' Returns the password to be sent to the server when logging on. 
	''' </summary>
    Function GetPassword() As String

End Interface
End Namespace
