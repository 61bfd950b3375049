' Declares the collection contract for exhibition booths. It has a default Integer indexer,
' CreateNew, AddNew, Add, Fill by a Long booth identifier, and Remove, plus ReplicateBooth and
' SetPrimaryLocation, both returning Boolean.
Imports System
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionProductBooths
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IExhibitionProductBooth
        Function CreateNew() As IExhibitionProductBooth
        Function AddNew() As IExhibitionProductBooth
        Function Add(Item As IExhibitionProductBooth) As Integer
        Sub Fill(ExhibitionProductBoothId As Long)
        Sub Remove(Item As IExhibitionProductBooth)
        ''' <summary>
        ''' FromBoothNumber, ToBoothNumber and Interval are Integer, like BoothStartNumber and
        ''' BoothEndNumber, while Prefix and Suffix are strings. The same signature appears on
        ''' IExhibitionProductLocation.
        ''' </summary>
        Function ReplicateBooth(oBoothToReplicate As IExhibitionProductBooth, FromBoothNumber As Integer, ToBoothNumber As Integer, Interval As Integer, Prefix As String, Suffix As String) As Boolean
        Function SetPrimaryLocation() As Boolean
#End Region

    End Interface
End Namespace
