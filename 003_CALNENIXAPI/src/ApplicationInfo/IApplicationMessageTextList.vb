' Declares a typed collection of IApplicationMessageText objects, reached from
' IApplicationLanguage through MessageTextList.
Namespace ApplicationInfo
    ''' <Summary>
    ''' Represents a collection of IApplicationMessageText(s).
    ''' </Summary>
    Public Interface IApplicationMessageTextList
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationMessageText
        Overloads Function CreateNew() As IApplicationMessageText
        Overloads Function AddNew() As IApplicationMessageText
        Overloads Function Add(ByVal Item As IApplicationMessageText) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationMessageText)
        ''' <summary>
        ''' Fill takes the subsystem, the Long message id and the language, in that order.
        ''' </summary>
        Overloads Sub Fill(ByVal Subsystem As String, ByVal MessageId As Long, ByVal Language As String)

    End Interface
End Namespace
