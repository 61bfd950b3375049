' Declares a typed collection of IApplicationImage objects whose Fill takes a Long image id,
' matching the ImageId key of IApplicationImage.
Namespace ApplicationInfo
    '------------------------------------------------------------------------------
    ''' <Summary>
    ''' Represents a collection of IApplicationImage(s).
    ''' </Summary>
    '------------------------------------------------------------------------------
    Public Interface IApplicationImages
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationImage
        Overloads Function CreateNew() As IApplicationImage
        Overloads Function AddNew() As IApplicationImage
        ''' <summary>
        ''' Add returns an Integer, while AddNew and CreateNew return the image object itself.
        ''' </summary>
        Overloads Function Add(ByVal Item As IApplicationImage) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationImage)
        Overloads Sub Fill(ByVal ImageId As Long)
    End Interface
End Namespace
