Imports System.ComponentModel
Imports CALNENIX.Enumerations
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Collections.Generic
'IMPORTANT: Add any Imports you need below this line.

Namespace WebInfo
Public Interface IWebMembershipJoinProductsView
	Inherits CALNENIX.API.WebInfo.IWebMembershipJoinProductsView

	''' <summary>
	''' These three members mirror the columns added in WebMembershipJoinProductsViewList and are
	''' implemented by WebMembershipJoinProductsView.
	''' </summary>
	ReadOnly Property ProductCategory As String

	ReadOnly Property UserIsEducationRequired As Boolean

	ReadOnly Property UserLetterUploadNumber As Integer

	' NOTE: YOU CAN ADD METHODS, PROPERTIES, AND EVENTS ABOVE.
	' HOWEVER, THESE MUST ALL HAVE MATCHES IN THE RIGHTEOUS 
	' BUSINESS OBJECT VERSION OF THIS INTERFACE.
	'
	' YOU MUST DELETE THE RIGHTEOUS BOs ASSOCIATED WITH 
	' THIS INTERFACE BEFORE YOU RE-GENERATE OR YOUR 
	' CHANGES WILL BE OVERWRITTEN.
End Interface
End Namespace
