' Declares a state record with its code, description, active flag, audit fields and concurrency
' id. It links to its country, census region and census division as code objects with String
' twins, and exposes read-only child collections for postal codes and countries.
Option Explicit On
Option Strict On

Namespace ApplicationInfo

	''' <summary>
	''' Interface definition For ApplicationState
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	9/12/2006	Created
	''' </history>
    Public Interface IApplicationState
        Inherits CALNENIX.API.Core.IBusinessObject

        Property StateCode() As String
        Property StateDescription() As String
        Property ActiveFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Child Objects
        Property CountryCode() As CALNENIX.API.Core.ICode
        ''' <summary>
        ''' Each ICode property in this group is paired with a settable String property of the same
        ''' name ending in String.
        ''' </summary>
        Property CountryCodeString() As String
        ReadOnly Property PostalCodes() As IApplicationPostalCodes
        Property CensusRegion() As CALNENIX.API.Core.ICode
        Property CensusRegionString() As String
        Property CensusDivision() As CALNENIX.API.Core.ICode
        Property CensusDivisionString() As String

        ReadOnly Property ApplicationCountry() As IApplicationCountries

    End Interface

End Namespace
