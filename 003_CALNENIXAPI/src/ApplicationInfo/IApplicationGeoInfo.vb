' Declares the contract for one geographic record keyed by zip code: a city and state, coordinate
' values and several derived forms of them, all typed as String, with the business-object
' behaviour inherited from IBusinessObject.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '-----------------------------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationGeoInfo contains geographic information for a zip code.
    ''' </Summary>
    '-----------------------------------------------------------------------------------------------
    Public Interface IApplicationGeoInfo
        Inherits IBusinessObject

#Region " Properties "

        '
        Property Zipcode() As String
        Property City() As String
        Property State() As String
        ''' <summary>
        ''' Latitude and every value below it are strings, so callers must parse them before doing
        ''' any arithmetic.
        ''' </summary>
        Property Latitude() As String
        Property Longitude() As String
        Property LatRad() As String
        Property LongRad() As String
        Property CosineLatitude() As String
        Property Lat691() As String
        Property Long691DIV2() As String

#End Region

    End Interface
End Namespace
