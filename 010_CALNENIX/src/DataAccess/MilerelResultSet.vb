' Carries a DataSet across serialization as plain arrays. Each DataTable is flattened into a
' PackedTable holding its name, column names, column types and a grid of cell values. Custom
' GetObjectData and serialization-constructor pairs write and read these fields under fixed keys.
' Unpack rebuilds DataTables from that data, and a setup strategy installs a factory that produces
' these result sets.
Imports CALNENIX.Interfaces
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization
Imports System.Data

Namespace DataAccess
#Region " Milerel ResultSet Implementation - New Proper CALNENIX ResultSetImpl "

<Serializable()> _
Public Class MilerelResultSet
    Implements IResultSet, IDisposable
    Implements ISerializable

    ''' <summary>
    ''' One entry per DataTable, in the source's table order; empty when the source has no tables.
    ''' </summary>
    Private _Tables() As PackedTable

#Region " Serialization Constructor(s) "

    ''' <summary>
    ''' Deserialization path: restores the array stored under "Tables", each element rebuilding
    ''' itself through its own serialization constructor.
    ''' </summary>
    Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        _Tables = DirectCast(info.GetValue("Tables", GetType(PackedTable())), PackedTable())
    End Sub

#End Region

#Region " Mainstream Constructor(s) "

    Public Sub New(ByVal OriginalDataset As DataSet)
        Pack(OriginalDataset)
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Packs eagerly, so later edits to the source are not seen; DataSet name, relations and
    ''' constraints are not kept.
    ''' </summary>
    Public Function Pack(ByVal Data As DataSet) As Boolean
        ' With 0 tables the upper bound is -1, giving an empty array, and the loop does not run.
        ReDim _Tables(Data.Tables.Count - 1)
        Dim I As Integer
        For I = 0 To Data.Tables.Count - 1
            _Tables(I) = New PackedTable(Data.Tables(I))
        Next
    End Function

    ''' <summary>
    ''' Builds a new DataSet on every call, so each caller gets an independent copy.
    ''' </summary>
    Public Function Unpack() As DataSet Implements IResultSet.Unpack
        Dim Data As New DataSet
        Dim I As Integer
        For I = 0 To _Tables.Length - 1
            Data.Tables.Add(_Tables(I).Unpack)
        Next
        Return Data
    End Function

#End Region

#Region " Private Sub-Class CustomDataTable "

    ''' <summary>
    ''' Snapshot of one DataTable; _Columns, _Types and the second index of _Data line up by column
    ''' ordinal.
    ''' </summary>
    <Serializable()>
    Private Class PackedTable
        Implements ISerializable

        Private _TableName As String
        Private _Columns() As String
        Private _Types() As Type
        ''' <summary>
        ''' Indexed (row, column) and holds the raw cell objects, so null cells travel as
        ''' DBNull.Value.
        ''' </summary>
        Private _Data(,) As Object

#Region " Serialization Constructor "

#Region " Mainstream Constructor(s) "

        Public Sub New()

        End Sub

        Public Sub New(ByVal Table As DataTable)
            Me.New()

            Pack(Table)
        End Sub

#End Region

#Region " Serialization Sub "

        ''' <summary>
        ''' Reads the four values written by GetObjectData; key names and stored types must match
        ''' exactly.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            Me.New()

            With info
                _TableName = CStr(.GetValue("TableName", GetType(String)))
                _Columns = DirectCast(.GetValue("Columns", GetType(String())), String())
                _Types = DirectCast(.GetValue("Types", GetType(Type())), Type())
                _Data = DirectCast(.GetValue("Data", GetType(Array)), Object(,))
            End With
        End Sub

#End Region

#End Region

#Region " Public Methods "

        ''' <summary>
        ''' Only each column's name and DataType are captured, so keys, defaults, expressions and
        ''' row states are lost.
        ''' </summary>
        Public Sub Pack(ByVal Table As DataTable)
            _TableName = Table.TableName

            Dim I As Integer
            Dim J As Integer

            ReDim _Columns(Table.Columns.Count - 1)
            ReDim _Types(Table.Columns.Count - 1)
            ' Example: 3 rows and 2 columns give _Data(2, 1), a 3×2 grid; 0 rows give a first
            ' dimension of length 0.
            ReDim _Data(Table.Rows.Count - 1, Table.Columns.Count - 1)
            For I = 0 To Table.Columns.Count - 1
                _Columns(I) = Table.Columns.Item(I).ColumnName
                _Types(I) = Table.Columns.Item(I).DataType
            Next
            For J = 0 To Table.Rows.Count - 1
                For I = 0 To Table.Columns.Count - 1
                    _Data(J, I) = Table.Rows(J).Item(I)
                Next
            Next
        End Sub

        Public Function Unpack() As DataTable
            Dim I As Integer
            Dim J As Integer
            Dim Row As DataRow

            Dim Table As New DataTable(_TableName)

            For I = 0 To _Columns.Length - 1
                Table.Columns.Add(New DataColumn(_Columns(I), _Types(I)))
            Next
            ' The row count comes from the grid's first dimension, because none is stored
            ' separately.
            For J = 0 To _Data.GetLength(0) - 1
                Row = Table.NewRow
                For I = 0 To _Columns.Length - 1
                    Row(I) = _Data(J, I)
                Next
                Table.Rows.Add(Row)
            Next
            Table.AcceptChanges()

            Return Table
        End Function

#End Region

#Region " ISerializable Implementation "

        Public Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext) Implements System.Runtime.Serialization.ISerializable.GetObjectData
            With info
                .AddValue("TableName", _TableName, GetType(String))
                .AddValue("Columns", _Columns, GetType(String()))
                .AddValue("Types", _Types, GetType(Type()))
                ' Stored as Array so the two-dimensional grid is written as one value and cast
                ' back to Object(,) on read.
                .AddValue("Data", _Data, GetType(Array))
            End With
        End Sub

#End Region

    End Class

#End Region

#Region " IDisposable Implementation "

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' nop!
    End Sub

#End Region

#Region " ISerializable Implementation "

    Public Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext) Implements System.Runtime.Serialization.ISerializable.GetObjectData
        info.AddValue("Tables", _Tables, GetType(PackedTable()))
    End Sub

#End Region

End Class

<Serializable()>
Public Class MilerelResultSetFactorySetupStrategy
    Implements ExecutionEnvironment.IEnvironmentSetupStrategy

    Sub SetUp() Implements ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
        Interfaces.GlobalResultSetFactoryContainer.ResultSetFactory = New MilerelSerializingResultSetFactory()
    End Sub

End Class
<Serializable()>
Public Class MilerelSerializingResultSetFactory
    Implements Interfaces.IResultSetFactory

    ''' <summary>
    ''' discardMetadata and tableName are ignored; the DataSet is packed at once in the constructor.
    ''' </summary>
    Function ConstructResultSet(dataSet As DataSet, discardMetadata As Boolean, tableName As String) As Interfaces.IResultSet Implements Interfaces.IResultSetFactory.ConstructResultSet
        Dim rs As Interfaces.IResultSet
        rs = New MilerelResultSet(dataSet)
        Return rs
    End Function
End Class

#End Region

End Namespace
