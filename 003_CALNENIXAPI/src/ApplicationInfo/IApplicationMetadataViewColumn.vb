' Declares one column of a reporting view, identified by application, view name and column key. It
' holds a column name, sample data, display order and audit fields, plus names linking the column
' to a customer column and to API property names.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '-----------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationMetadataViewColumn represents a column that can
    ''' participate in Ad-Hoc reporting and Extended Fields.
    ''' </Summary>
    '-----------------------------------------------------------------------------
    Public Interface IApplicationMetadataViewColumn
        Inherits IBusinessObject

#Region " Properties "
        Property Application() As String
        Property ViewName() As String
        Property ColumnKey() As String
        Property ColumnName() As String
        Property TestData() As String
        ''' <summary>
        ''' DisplayOrder is an Integer, unlike the String DisplaySequence of interface parameter
        ''' details, so it orders numerically.
        ''' </summary>
        Property DisplayOrder() As Integer

        '
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        '
#End Region

#Region " Objects "

        Property CustomerColumnKey() As String
        Property CustomerColumnName() As String
        Property CustomerAPIPropertyName() As String
        Property APIPropertyName() As String
#End Region

    End Interface
End Namespace
