Namespace SqlObjects
''' <summary>
''' Defines a SQL Server Data Type
''' </summary>
<Serializable()> _
Public Class DataTypeDefinition
    Inherits BaseSQLObject
    Implements IDataTypeDefinition

    ''' <summary>
    ''' -1 marks precision, scale and size as unset. ToString tests each one for &gt;= 0.
    ''' </summary>
    Private _val_Precision As Integer = -1
    Private _val_Scale As Integer = -1
    Private _val_Size As Integer = -1
    ''' <summary>
    ''' With no other setting, a definition describes int.
    ''' </summary>
    Private _val_SqlDataType As SqlDataTypes = SqlDataTypes.int

    ''' <summary>
    ''' Create a new datatype definition
    ''' </summary>
    Public Sub New(ByVal sqlDataType As SqlDataTypes)
        Me.SqlDataType = sqlDataType
    End Sub

    ''' <summary>
    ''' For sized types. Scale stays -1, so ToString writes the size form, e.g. varchar and 50 give
    ''' "varchar ( 50 )".
    ''' </summary>
    Public Sub New(ByVal sqlDataType As SqlDataTypes, ByVal size As Integer)
        Me.SQLDataType = SqlDataType
        Me.Size = size
    End Sub

    ''' <summary>
    ''' Creates a new Decimal/Numeric definition
    ''' </summary>
    Public Sub New(ByVal SqlDataType As SqlDataTypes, ByVal Precision As Integer, ByVal Scale As Integer)
        ' For decimal or numeric. A scale of 0 counts as set, so precision 18 and scale 0 give
        ' "numeric (18, 0)".
        Me.SqlDataType = SqlDataType
        Me.Precision = Precision
        Me.Scale = Scale
    End Sub

    ''' <summary>
    ''' The Precision of a numeric data type
    ''' </summary> 
    Public Property Precision As Integer Implements IDataTypeDefinition.Precision
        Get
            Return _val_Precision
        End Get
        Set(ByVal value As Integer)
            _val_Precision = value
        End Set
    End Property

    ''' <summary>
    ''' The Scale of a numeric data type
    ''' </summary>
    Public Property Scale As Integer Implements IDataTypeDefinition.Scale
        Get
            Return _val_Scale
        End Get
        Set(ByVal value As Integer)
            _val_Scale = value
        End Set
    End Property

    ''' <summary>
    ''' The Size of the Field if applicable
    ''' </summary>
    Public Property Size As Integer Implements IDataTypeDefinition.Size
        Get
            Return _val_Size
        End Get
        Set(ByVal value As Integer)
            _val_Size = value
        End Set
    End Property

    ''' <summary>
    ''' The Sql Data Type
    ''' </summary>
    Public Property SqlDataType As SqlDataTypes Implements IDataTypeDefinition.SqlDataType
        Get
            Return _val_SqlDataType
        End Get
        Set(ByVal value As SqlDataTypes)
            _val_SqlDataType = value
        End Set
    End Property

    ''' <summary>
    ''' Scale is checked before Size, so any scale &gt;= 0 picks the precision/scale form even when
    ''' Size is also set. The type text is the enum member's name, so that spelling is what reaches
    ''' the SQL.
    ''' </summary>
    Public Overrides Function ToString() As String
        If (Scale >= 0) Then
            Return String.Format("{0} ({1}, {2})", SqlDataType.ToString(), Precision, Scale)
        Else
            If (Size >= 0) Then
                Return String.Format("{0} ( {1} )", SqlDataType.ToString(), Size)
            Else
                Return SqlDataType.ToString()
            End If
        End If
    End Function

End Class
End Namespace
