' Declares a typed collection of IApplicationLetterColumn objects whose members return and accept
' the letter column type in place of the generic business object.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '------------------------------------------------------------------------------
    ''' <Summary>
    ''' Represents a collection of IApplicationLetterColumn(s).
    ''' </Summary>
    '------------------------------------------------------------------------------
    Public Interface IApplicationLetterColumns
        Inherits IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationLetterColumn
        Overloads Function CreateNew() As IApplicationLetterColumn
        Overloads Function AddNew() As IApplicationLetterColumn
        Overloads Function Add(ByVal Item As IApplicationLetterColumn) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationLetterColumn)
        ''' <summary>
        ''' Fill selects by view name and column key, the two identifying properties of a letter
        ''' column.
        ''' </summary>
        Overloads Sub Fill(ByVal ViewName As String, ByVal ColumnKey As String)
    End Interface
End Namespace
