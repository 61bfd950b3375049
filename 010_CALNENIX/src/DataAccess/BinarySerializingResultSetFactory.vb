' Supplies BinarySerializingResultSet instances through the factory interface, plus a setup
' strategy that installs this factory as the global result-set factory.
Imports System.Data

Namespace DataAccess
Public Class BinarySerializingResultSetFactory
    Implements Interfaces.IResultSetFactory

    ''' <summary>
    ''' discardMetadata and tableName are ignored, and the caller's DataSet has its remoting format
    ''' changed in place.
    ''' </summary>
    Function ConstructResultSet(dataSet As DataSet, discardMetadata As Boolean, tableName As String) As Interfaces.IResultSet Implements Interfaces.IResultSetFactory.ConstructResultSet
        Dim rs As Interfaces.IResultSet
        rs = New BinarySerializingResultSet(dataSet)
        Return rs
    End Function
End Class

Public Class BinarySerializingResultSetFactorySetupStrategy
    Implements ExecutionEnvironment.IEnvironmentSetupStrategy

    Sub SetUp() Implements ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
        Interfaces.GlobalResultSetFactoryContainer.ResultSetFactory = New BinarySerializingResultSetFactory()
    End Sub
End Class
End Namespace
