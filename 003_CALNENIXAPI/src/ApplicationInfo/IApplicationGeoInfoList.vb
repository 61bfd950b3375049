' Declares a typed collection of IApplicationGeoInfo records, in which the members redeclare the
' generic collection operations with the geo type so callers need no casts, and Fill selects
' entries by zip code and city.
Namespace ApplicationInfo


    '------------------------------------------------------------------------------
    ''' <Summary>
    ''' Represents a collection of IApplicationGeoInfo(s).
    ''' </Summary>
    '------------------------------------------------------------------------------
    Public Interface IApplicationGeoInfoList
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationGeoInfo
        Overloads Function CreateNew() As IApplicationGeoInfo
        Overloads Function AddNew() As IApplicationGeoInfo
        ''' <summary>
        ''' Add returns an Integer, while CreateNew and AddNew return the geo object itself.
        ''' </summary>
        Overloads Function Add(ByVal Item As IApplicationGeoInfo) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationGeoInfo)
        Overloads Sub Fill(ByVal Zipcode As String, ByVal City As String)

    End Interface
End Namespace
