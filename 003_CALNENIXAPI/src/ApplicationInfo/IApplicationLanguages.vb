' Declares a typed collection of IApplicationLanguage objects whose Fill takes a single language
' code string, the Language key of IApplicationLanguage.
Namespace ApplicationInfo
    '------------------------------------------------------------------------------
    ''' <Summary>
    ''' Represents a collection of IApplicationLanguage(s).
    ''' </Summary>
    '------------------------------------------------------------------------------
    Public Interface IApplicationLanguages
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationLanguage
        Overloads Function CreateNew() As IApplicationLanguage
        Overloads Function AddNew() As IApplicationLanguage
        ''' <summary>
        ''' Add returns an Integer, while AddNew and CreateNew return the language object.
        ''' </summary>
        Overloads Function Add(ByVal Item As IApplicationLanguage) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationLanguage)
        Overloads Sub Fill(ByVal Language As String)
    End Interface
End Namespace
