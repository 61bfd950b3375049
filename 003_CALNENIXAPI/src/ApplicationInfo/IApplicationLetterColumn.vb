' Declares one column usable for letter generation, identified by view name and column key, with
' its column name, sample TestData and read-only audit fields.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '-----------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationLetterColumn represents a column that can
    ''' participate in Letter Generation.
    ''' </Summary>
    '-----------------------------------------------------------------------------
    Public Interface IApplicationLetterColumn
        Inherits IBusinessObject

#Region " Properties "
        Property ViewName() As String
        Property ColumnKey() As String
        Property ColumnName() As String
        ''' <summary>
        ''' TestData is a String, so sample values of any column type are held as text.
        ''' </summary>
        Property TestData() As String
        '
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        '
#End Region

    End Interface
End Namespace
