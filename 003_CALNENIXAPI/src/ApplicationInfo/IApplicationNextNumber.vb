Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '------------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationNextNumber represents a column in a table that contains next numbers
    ''' for the given table's primary key.
    ''' </Summary>
    '------------------------------------------------------------------------------
    Public Interface IApplicationNextNumber
        Inherits IBusinessObject

#Region " Properties "

        Property TableName() As String
        Property ColumnName() As String
        ''' <summary>
        ''' NextId is a Long, so it can reach 9,223,372,036,854,775,807. It is writable, so callers
        ''' can set it lower as well as higher.
        ''' </summary>
        Property NextId() As Long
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
