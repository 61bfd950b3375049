' Declares a typed collection of IApplicationNextNumber objects, each of which holds a table name,
' a column name and a NextId.
Namespace ApplicationInfo
    '-----------------------------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationNextNumbers represents a collection of IApplicationNextNumber(s)
    ''' business objects.
    ''' </Summary>
    '-----------------------------------------------------------------------------------------------
    Public Interface IApplicationNextNumbers
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationNextNumber
        Overloads Function CreateNew() As IApplicationNextNumber
        Overloads Function AddNew() As IApplicationNextNumber
        Overloads Function Add(ByVal Item As IApplicationNextNumber) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationNextNumber)
        ''' <summary>
        ''' Fill selects by table name and column name, the two string keys of an
        ''' IApplicationNextNumber. NextId itself is not a Fill argument.
        ''' </summary>
        Overloads Sub Fill(ByVal TableName As String, ByVal ColumnName As String)
    End Interface
End Namespace
