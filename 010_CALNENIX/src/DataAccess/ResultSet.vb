' ResultSet keeps the live DataSet alongside a DataSetSerializer built from it, and only the
' serializer survives serialization. On the receiving side, Unpack converts the serializer back
' once and caches the result. ResultSetFactorySetupStrategy makes ResultSetFactory the global
' factory.
Imports CALNENIX.Serialization
Imports CALNENIX.Interfaces
Imports System.Runtime.CompilerServices
Imports System.Xml.Serialization

Namespace DataAccess
#Region " Object Model ResultSet Implementation "

<Serializable>
Public Class ResultSet
    Implements IResultSet
    Implements IDisposable

    Private _DatasetSerializer As DataSetSerializer
    <NonSerialized()>
    <XmlIgnore()>
    Private _dataset As DataSet

    Public Sub New(ByVal Data As DataSet)
        Try
            _dataset = Data
            _DatasetSerializer = New DataSetSerializer(Data)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '''<summary>
    ''' Convert from DataSetSerializer to IResultSet  (client side)
    '''</summary>
    Public Function Unpack() As DataSet Implements IResultSet.Unpack
        ' Covers the creating side, and any repeat call after a conversion.
        If _dataset IsNot Nothing Then
            Return _dataset
        End If

        ' Reached after Dispose on a side that has not unpacked yet, so the caller gets Nothing.
        If _DatasetSerializer Is Nothing Then
            Return Nothing
        End If

        ' Cached so that later calls return this same instance instead of converting again.
        _dataset = _DatasetSerializer.ConvertToDataSet
        Return _dataset
    End Function

    ''' <summary>
    ''' Only the serializer is released; a DataSet that is already held is still returned by Unpack.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        _DatasetSerializer = Nothing
    End Sub
End Class

Public Class ResultSetFactory
    Implements CALNENIX.Interfaces.IResultSetFactory

    ''' <summary>
    ''' Returns a MilerelResultSet, not a ResultSet, and ignores discardMetadata and tableName.
    ''' </summary>
    Function ConstructResultSet(dataSet As DataSet, discardMetadata As Boolean, tableName As String) As Interfaces.IResultSet Implements IResultSetFactory.ConstructResultSet
        Dim rs As Interfaces.IResultSet
        rs = New MilerelResultSet(dataSet)
        Return rs
    End Function
End Class

Public Class ResultSetFactorySetupStrategy
    Implements ExecutionEnvironment.IEnvironmentSetupStrategy

    Sub SetUp() Implements ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
        Interfaces.GlobalResultSetFactoryContainer.ResultSetFactory = New ResultSetFactory()
    End Sub
End Class
#End Region
End Namespace
