' Declares the typed collection of IApplicationState items over IBusinessObjectCollection, with
' indexed access, creation, add, remove and a Fill keyed by country code and state code.
Option Explicit On
Option Strict On

Namespace ApplicationInfo
	''' <summary>
	''' Business collection of IApplicationState objects
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	9/12/2006	Created
	''' </history>
    Public Interface IApplicationStates
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationState
        Function CreateNew() As IApplicationState
        Function AddNew() As IApplicationState
        Function Add(ByVal Item As IApplicationState) As Integer
        Sub Remove(ByVal Item As IApplicationState)
        ''' <summary>
        ''' Fill takes both keys as plain Strings, even though IApplicationState exposes CountryCode
        ''' as an ICode.
        ''' </summary>
        Sub Fill(ByVal CountryCode As String, ByVal StateCode As String)

    End Interface

End Namespace
