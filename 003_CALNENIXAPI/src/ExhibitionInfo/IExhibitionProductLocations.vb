' Declares the collection contract for exhibition product locations. It has a default Integer
' indexer, CreateNew, AddNew, Add, Remove, and a two-argument Fill.
Imports System
Imports CALNENIX.API.Core

Namespace ExhibitionInfo

    Partial Public Interface IExhibitionProductLocations
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IExhibitionProductLocation
        Function CreateNew() As IExhibitionProductLocation
        Function AddNew() As IExhibitionProductLocation
        Function Add(Item As IExhibitionProductLocation) As Integer
        Sub Remove(Item As IExhibitionProductLocation)
        ''' <summary>
        ''' The Location argument is a String, matching the String Location property on each item
        ''' rather than the ICode used by booths.
        ''' </summary>
        Sub Fill(ByVal ProductId As Long, ByVal Location As String)
#End Region

    End Interface
End Namespace
