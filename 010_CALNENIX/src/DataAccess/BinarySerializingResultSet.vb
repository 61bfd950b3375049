' Wraps a DataSet as an IResultSet after switching that DataSet's remoting format to binary;
' Unpack returns the same instance.
Imports System.Data

Namespace DataAccess
<Serializable()>
Public Class BinarySerializingResultSet
    Implements Interfaces.IResultSet

    Private _dataSet As DataSet

    Public Sub New(dataSet As DataSet)
        _dataSet = dataSet
        _dataSet.RemotingFormat = SerializationFormat.Binary

    End Sub

    Function Unpack() As DataSet Implements Interfaces.IResultSet.Unpack
        Return _dataSet
    End Function
End Class
End Namespace
