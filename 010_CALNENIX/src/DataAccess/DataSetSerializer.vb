Imports System.Data
Imports System.IO

Namespace Serialization

    ''' <summary>
    ''' Carries a DataSet across serialization as its XML (schema and data), so the receiving
    ''' side rebuilds it with ConvertToDataSet.
    ''' </summary>
    <Serializable()>
    Public Class DataSetSerializer

        Private _Xml As String

        Public Sub New(ByVal data As DataSet)
            Dim writer As New StringWriter()
            data.WriteXml(writer, XmlWriteMode.WriteSchema)
            _Xml = writer.ToString()
        End Sub

        Public Function ConvertToDataSet() As DataSet
            Dim data As New DataSet()
            data.ReadXml(New StringReader(_Xml), XmlReadMode.ReadSchema)
            data.AcceptChanges()
            Return data
        End Function

    End Class

End Namespace
