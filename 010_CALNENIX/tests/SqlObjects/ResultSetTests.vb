' Packs a two-row CUSTOMER DataSet with each result-set factory, copies the packed object through
' BinaryFormatter, then unpacks it. It compares column type, values and nulls after the round
' trip. Each setup strategy installs its factory in GlobalResultSetFactoryContainer, so SetUp must
' run before the container is read. The data-only factory sends rows without their schema and
' needs a schema kept from an earlier full result under the same name.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports CALNENIX.DataAccess
Imports CALNENIX.Interfaces

' A query's DataSet packed by each result-set factory crosses a BinaryFormatter (as in remoting) and unpacks intact.
<TestFixture()>
Public Class ResultSetTests

    Private Shared Function Customers() As DataSet
        Dim data As New DataSet()
        Dim table As DataTable = data.Tables.Add("CUSTOMER")
        table.Columns.Add("MASTER_CUSTOMER_ID", GetType(String))
        table.Columns.Add("BALANCE", GetType(Decimal))
        table.Columns.Add("JOINED", GetType(DateTime))
        table.Rows.Add("000001", 12.5D, New DateTime(2020, 1, 2))
        ' This row holds DBNull in BALANCE, and AcceptChanges leaves both rows unchanged, so the
        ' round trip must keep the null and the Decimal type.
        table.Rows.Add("000002", DBNull.Value, New DateTime(2021, 3, 4))
        data.AcceptChanges()
        Return data
    End Function

    Private Shared Function CrossBoundary(resultSet As IResultSet) As IResultSet
        Dim formatter As New BinaryFormatter()
        Using stream As New MemoryStream()
            formatter.Serialize(stream, resultSet)
            stream.Position = 0
            Return DirectCast(formatter.Deserialize(stream), IResultSet)
        End Using
    End Function

    <TestCase(GetType(ResultSetFactorySetupStrategy))>
    <TestCase(GetType(MilerelResultSetFactorySetupStrategy))>
    <TestCase(GetType(BinarySerializingResultSetFactorySetupStrategy))>
    <TestCase(GetType(XmlSerializingResultSetFactorySetupStrategy))>
    <TestCase(GetType(DataOnly_XmlSerializingResultSetFactorySetupStrategy))>
    Public Sub EachFactoryRoundTripsTheDataSet(setupStrategy As Type)
        DirectCast(Activator.CreateInstance(setupStrategy), ExecutionEnvironment.IEnvironmentSetupStrategy).SetUp()
        ' The last argument is the name under which the data-only factory keeps or finds a schema.
        Dim unpacked As DataSet = CrossBoundary(GlobalResultSetFactoryContainer.ResultSetFactory.ConstructResultSet(Customers(), False, "CUSTOMER")).Unpack()

        Dim table As DataTable = unpacked.Tables("CUSTOMER")
        Assert.AreEqual(2, table.Rows.Count)
        Assert.AreEqual(GetType(Decimal), table.Columns("BALANCE").DataType)
        Assert.AreEqual("000002", table.Rows(1)("MASTER_CUSTOMER_ID"))
        Assert.AreEqual(12.5D, table.Rows(0)("BALANCE"))
        Assert.IsTrue(table.Rows(1).IsNull("BALANCE"))
        Assert.AreEqual(New DateTime(2021, 3, 4), table.Rows(1)("JOINED"))
    End Sub

    <Test()>
    Public Sub DataOnlyResultReadsAgainstTheSchemaKeptFromAnEarlierResult()
        Dim factory As New DataOnly_XmlSerializingResultSetFactory()
        ' This full result under DATAONLY_CUSTOMER gives the factory the schema. The next call
        ' with True sends rows only and unpacks against it, so both must use the same name.
        CrossBoundary(factory.ConstructResultSet(Customers(), False, "DATAONLY_CUSTOMER")).Unpack()

        Dim unpacked As DataSet = CrossBoundary(factory.ConstructResultSet(Customers(), True, "DATAONLY_CUSTOMER")).Unpack()
        Assert.AreEqual(2, unpacked.Tables("CUSTOMER").Rows.Count)
        Assert.AreEqual(12.5D, unpacked.Tables("CUSTOMER").Rows(0)("BALANCE"))
    End Sub

    <Test()>
    Public Sub DataOnlyResultWithoutKnownSchemaFails()
        Dim resultSet As IResultSet = CrossBoundary(New DataOnly_XmlSerializingResultSetFactory().ConstructResultSet(Customers(), True, "NEVER_SEEN"))
        ' No schema is known for NEVER_SEEN, so packing succeeds but Unpack throws
        ' ApplicationException.
        Assert.Throws(Of ApplicationException)(Sub() resultSet.Unpack())
    End Sub

End Class
