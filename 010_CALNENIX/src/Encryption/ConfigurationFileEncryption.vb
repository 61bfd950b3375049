' Loads the keys DataSet from an XML file, or builds an empty one, and makes sure it has a "Keys"
' table holding at least one row. It exposes that first row as _DR, which callers read and write.
' Encrypt and Decrypt turn each cell value to and from Base64 of DPAPI data protected for the
' current user. A value written under one Windows account therefore does not decrypt under
' another.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Encryption

    ''' <summary>
    ''' The keys file of <see cref="ComplexEncryption"/>: an XML DataSet "CalnenixKeys" with one row
    ''' in table "Keys". Each value is kept protected for the current user (ProtectedData).
    ''' </summary>
    <Serializable()> Friend Class ConfigurationFileEncryption

        Private Const C_DATASETNAME As String = "CalnenixKeys"
        Private Const C_TABLENAME As String = "Keys"
        ''' <summary>
        ''' When the table is created, these become String columns in this order, and a DateUpdated
        ''' column is added after them.
        ''' </summary>
        Private Shared ReadOnly _Columns As String() = {"Algorithm", "Encoding", "IV", "KeySize", "PasswordIterations", "PassPhrase", "PrivateKey", "SaltValue"}

        Friend _DS As DataSet
        Friend _DR As DataRow

        Public Sub New(ByVal fileName As String)
            _DS = New DataSet(C_DATASETNAME)
            ' A missing file leaves the DataSet empty, and the steps below then build the table.
            If File.Exists(fileName) Then
                _DS.ReadXml(fileName, XmlReadMode.ReadSchema)
            End If
            ' An existing table is kept as read, and its columns are not checked against _Columns.
            If Not _DS.Tables.Contains(C_TABLENAME) Then
                Dim table As DataTable = _DS.Tables.Add(C_TABLENAME)
                For Each columnName As String In _Columns
                    table.Columns.Add(columnName, GetType(String))
                Next
                table.Columns.Add("DateUpdated", GetType(DateTime))
            End If
            ' Adding a row here ensures _DR always exists. The new row's cells are DBNull, which
            ' Decrypt turns into Nothing.
            If _DS.Tables(C_TABLENAME).Rows.Count = 0 Then
                _DS.Tables(C_TABLENAME).Rows.Add(_DS.Tables(C_TABLENAME).NewRow())
            End If
            _DR = _DS.Tables(C_TABLENAME).Rows(0)
        End Sub

        Public Function Encrypt(ByVal value As String) As String
            ' The UTF-8 bytes are protected with no extra entropy, and the result is stored as
            ' Base64 text.
            Return Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(value), Nothing, DataProtectionScope.CurrentUser))
        End Function

        ''' <summary> An empty cell decrypts to Nothing. </summary>
        Public Function Decrypt(ByVal value As Object) As String
            ' OrElse stops before CStr when the cell is DBNull; CStr would throw
            ' InvalidCastException on it.
            If value Is Nothing OrElse IsDBNull(value) OrElse CStr(value).Length = 0 Then
                Return Nothing
            End If
            Return Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(CStr(value)), Nothing, DataProtectionScope.CurrentUser))
        End Function

    End Class

End Namespace
