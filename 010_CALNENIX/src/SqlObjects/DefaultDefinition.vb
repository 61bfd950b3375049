' Holds a column name and the default value text assigned to it as a serializable pair with no SQL
' generation of its own; the public constructor sets both, and either can be changed later through
' its property.
Namespace SqlObjects

<Serializable()>
Public Class DefaultDefinition
    Inherits BaseSQLObject
    Implements IDefaultDefinition

    ''' <summary>
    ''' Both fields start as String.Empty, so an object made through the protected constructor reads
    ''' back empty strings rather than Nothing until they are set.
    ''' </summary>
    Private _val_DefaultValue As String = String.Empty
    Private _val_ColumnName As String = String.Empty

    Protected Sub New()
    End Sub
    Public Sub New(ByVal DefaultValue As String, ByVal ColumnName As String)
        Me.DefaultValue = DefaultValue
        Me.ColumnName = ColumnName
    End Sub

    ''' <summary>
    ''' The value used in the default
    ''' </summary>
    Public Property DefaultValue As String Implements IDefaultDefinition.DefaultValue
        Get
            Return _val_DefaultValue
        End Get
        Set(ByVal value As String)
            _val_DefaultValue = value
        End Set
    End Property

    ''' <summary>
    ''' The column that the default is assigned to
    ''' </summary>
    Public Property ColumnName As String Implements IDefaultDefinition.ColumnName
        Get
            Return _val_ColumnName
        End Get
        Set(ByVal value As String)
            _val_ColumnName = value
        End Set
    End Property


End Class
End Namespace
