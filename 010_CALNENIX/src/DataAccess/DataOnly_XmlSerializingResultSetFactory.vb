Imports System.Data
Imports System.IO
Imports System.Xml.Serialization

Namespace DataAccess
Public Class DataOnly_XmlSerializingResultSetFactory
    Implements Interfaces.IResultSetFactory

    Function ConstructResultSet(dataSet As DataSet, discardMetadata As Boolean, tableName As String) As Interfaces.IResultSet Implements Interfaces.IResultSetFactory.ConstructResultSet
        Dim rs As Interfaces.IResultSet
        rs = New DataOnly_XmlSerializingResultSet(dataSet, discardMetadata, tableName)
        Return rs
    End Function
End Class

Public Class DataOnly_XmlSerializingResultSetFactorySetupStrategy
    Implements ExecutionEnvironment.IEnvironmentSetupStrategy

    Sub SetUp() Implements ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
        Interfaces.GlobalResultSetFactoryContainer.ResultSetFactory = New DataOnly_XmlSerializingResultSetFactory()
    End Sub
End Class

''' <summary>
''' With discardMetadata, only data XML travels. The receiving side must already hold the schema
''' registered under the same table name.
''' </summary>
<Serializable()>
Public Class DataOnly_XmlSerializingResultSet
    Implements Interfaces.IResultSet

    Private _tableName As String
    ''' <summary>
    ''' Not serialized, so after deserialization this is Nothing and Unpack takes one of the other
    ''' branches.
    ''' </summary>
    <NonSerialized()>
    <XmlIgnore()>
    Private _dataSet As DataSet

    Private _dataSetToBeSerialized As DataSet
    Private _dataSetDataPartOnly As String

    Public Sub New(dataSet As DataSet, discardMetadata As Boolean, tableName As String)
        _dataSet = dataSet
        _tableName = tableName
        ' Affects only the path that sends the whole DataSet.
        dataSet.RemotingFormat = SerializationFormat.Xml

        If discardMetadata Then
            ' SERIALIZE only the data part of the dataset (and discard the schema information)
            ' (that part will be kept somewhere else (TimissBO solution wide "dataset/metadata container"))
            Dim xmlStringWriter As New System.IO.StringWriter()
            dataSet.WriteXml(xmlStringWriter, XmlWriteMode.IgnoreSchema)
            _dataSetDataPartOnly = xmlStringWriter.GetStringBuilder.ToString()
        Else
            ' SERIALIZE both data and schema part of the dataset (no "keeping of schema information" ever)
            _dataSetToBeSerialized = dataSet
        End If
    End Sub

    Function Unpack() As DataSet Implements Interfaces.IResultSet.Unpack
        If _dataSet IsNot Nothing Then
            'we're serverside and we already have the resultset
            Return _dataSet

        ElseIf _dataSetToBeSerialized IsNot Nothing Then
            'same thing, just that we have the dsToBeSerialized
            _dataSet = _dataSetToBeSerialized
            'persist _dataSet's schema in a container on client side for future use
            If _tableName IsNot Nothing Then
                ' Clone copies structure without rows, so a later data-only result for this table
                ' can be read against it. Skipped when no table name was given.
                SqlObjects.DataSetMetadataContainer.SetMetadata(_tableName, _dataSet.Clone())
            End If
            Return _dataSet

        Else
            'we are in a new System.AppDomain clientside where we need to recreate our _dataSet object...

            'retrieve (and clone) the schema info saved clientside for this table/resultset
            Dim dsSchemaInfoTableRename As DataSet = SqlObjects.DataSetMetadataContainer.GetMetadata(_tableName)
            ' Metadata exists only if a full-schema result for this table name was unpacked
            ' earlier in this AppDomain.
            If dsSchemaInfoTableRename Is Nothing Then
                Throw New ApplicationException(String.Format("The metadata for the table {0} could not be found.", _tableName))
            End If
            ' Filling a clone keeps the cached schema empty and reusable for the next result.
            Dim ds As DataSet = dsSchemaInfoTableRename.Clone()

            'read the data part into this (clone of) schema container
            Dim xmlStringReader As IO.TextReader = New IO.StringReader(_dataSetDataPartOnly)
            ' Inline schema is ignored and data not matching the existing tables and columns is
            ' discarded.
            ds.ReadXml(xmlStringReader, XmlReadMode.IgnoreSchema)

            _dataSet = ds
            Return _dataSet
        End If
    End Function
End Class
End Namespace
