' Shared helpers for loading images and plug-in types from disk, version text, string and path
' checks, DataTable cleanup, and a light text parser for SQL. The SQL path runs
' CheckProductSegmentation into GetSqlStrings, which splits on union, then
' TableNameExistsInSQLStatement, GetSqlTables, GetAllSqlTables, GetTables and RemoveDbo. Along
' that path each statement travels as a "type|sql" string and each table as a "name|alias" string.
' The regex splitters match lowercase words with single spaces around them, so SQL is lowercased
' or whitespace-collapsed before splitting. LoadAssembly keeps its result in shared fields that
' Dispose clears for every caller.
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

Namespace Common
<Serializable>
Public Class Utilities
  Implements IDisposable

#Region "Load Assembly"
  ''' <summary>
  ''' Shared across all instances: the last assembly and type loaded by LoadAssembly, both reset by
  ''' Dispose.
  ''' </summary>
  Private Shared _ASM As Assembly
  Private Shared _Type As System.Type

  ''' <summary>
  ''' Each splitter is case-sensitive and needs one space on either side of the keyword, so "FROM"
  ''' or "from" followed by a tab won't split unless the text was lowercased and its whitespace
  ''' collapsed first.
  ''' </summary>
  Private Shared UnionSplitter As New Regex(" union ")
  Private Shared FrmSplitter1 As New Regex(" from ") ' there must be a space following from otherwise you would be in trouble on I(Identity),F(From),R(Row)O(Over),M.
  Private Shared OnSplitter As New Regex(" on ")
  Private Shared WhereSplitter As New Regex(" where ")
  Private Shared JoinSplitter As New Regex(" join ")
  Private Shared AsSplitter As New Regex(" as ")
  Private Shared SpaceSplitter As New Regex(" ")
  Private Shared CommaSplitter As New Regex(",")

  Private Shared charDot As Char() = {"."c}
  Private Shared chrSpliter As Char() = {" "c}


  ''' <summary>
  ''' Returns Nothing when the file is missing or any read or decode step throws. The bytes are
  ''' copied into a MemoryStream so the file can be closed at once; Image.FromStream needs its
  ''' stream readable for the image's lifetime, so the memory stream is left open.
  ''' </summary>
  Public Shared Function LoadImageFromFile(ByVal FilePath As String, ByVal FileName As String) As Image

    Dim sFilePath As String = Path.Combine(FilePath, FileName)

    If IO.File.Exists(sFilePath) Then
      Dim ifs As FileStream = Nothing

      Try
        ifs = New FileStream(sFilePath, FileMode.Open)
        Dim ms As MemoryStream = New MemoryStream()
        Dim Buffer As Byte() = New Byte(CType(ifs.Length - 1, Integer)) {}
        ifs.Read(Buffer, 0, Buffer.Length)
        ms.Write(Buffer, 0, Buffer.Length)
        ms.Position = 0

        ifs.Dispose()
        ifs.Close()
        ifs = Nothing

        Dim img As Image = Image.FromStream(ms)
        Return img
      Catch ex As Exception
        Return Nothing
      Finally
      End Try

    End If

    Return Nothing

  End Function


  ''' <summary>
  ''' GetAssemblyPath returns "" when nothing is found, so File.Exists fails and the exception names
  ''' the requested file. GetType runs with throwOnError and ignoreCase set, so a missing class
  ''' throws instead of returning Nothing.
  ''' </summary>
  Public Shared Function LoadAssembly(ByVal AssemblyFileName As String, ByVal ClassName As String) As System.Type
    Dim Filename As String

    Filename = GetAssemblyPath(AssemblyFileName)
    If Not File.Exists(Filename) Then
      Throw New FileNotFoundException(AssemblyFileName & " Missing")
    End If

    _ASM = Assembly.LoadFrom(Filename)
    If _ASM Is Nothing Then
      Throw New TargetException("Unable to create an assembly from " & AssemblyFileName)
    End If

    Try
      _Type = _ASM.GetType(ClassName, True, True)
      Return _Type
    Catch ex As Exception

      Throw ex
    End Try

  End Function 'LoadAssembly


  ''' <summary>
  ''' Probes in order: the base directory, its bin subfolder, then its parent folder. The first
  ''' existing file wins, and "" means none was found.
  ''' </summary>
  Public Shared Function GetAssemblyPath(ByVal AssemblyFileName As String) As String
    Dim ApplicationRoot As String = AppDomain.CurrentDomain.BaseDirectory

    Dim strAssemblyFileName As String = AssemblyFileName

    If File.Exists(Path.Combine(ApplicationRoot, strAssemblyFileName)) Then
      Return Path.Combine(ApplicationRoot, strAssemblyFileName)
    ElseIf File.Exists(Path.Combine(ApplicationRoot, "bin", strAssemblyFileName)) Then
      Return Path.Combine(ApplicationRoot, "bin", strAssemblyFileName)
    ElseIf File.Exists(Path.Combine(ApplicationRoot, "..", strAssemblyFileName)) Then
      Return Path.Combine(ApplicationRoot, "..", strAssemblyFileName)
    Else
      Return ""
    End If
  End Function

#End Region

  Public Shared Function GetDisplayVersion() As String
    Dim asm As Assembly = GetType(Utilities).Assembly
    Dim attributes() As AssemblyInformationalVersionAttribute = CType(
        asm.GetCustomAttributes(GetType(AssemblyInformationalVersionAttribute), True),
               AssemblyInformationalVersionAttribute())
    If attributes.Length > 0 Then
      Return (CType(attributes(0), AssemblyInformationalVersionAttribute)).InformationalVersion
    Else
      Return "Build" & asm.GetName.Version.ToString()
    End If
  End Function

  ''' <summary>
  ''' Case-sensitive by default; String.Compare treats two Nothing values as equal.
  ''' </summary>
  Public Shared Function StringsEqual(ByVal Value1 As String, ByVal Value2 As String) As Boolean
    Return StringsEqual(Value1, Value2, False)
  End Function

  Public Shared Function StringsEqual(ByVal Value1 As String, ByVal Value2 As String, ByVal ignoreCase As Boolean) As Boolean
    Return String.Compare(Value1, Value2, ignoreCase) = 0
  End Function

  ''' <summary>
  ''' Linear, case-sensitive search, so ".HTM" does not match ".htm".
  ''' </summary>
  Public Shared Function StringInArr(ByVal value As String, ByVal strArray As String()) As Boolean
    For i As Integer = 0 To strArray.Length - 1
      If StringsEqual(value, strArray(i)) Then
        Return True
      End If
    Next
    Return False
  End Function

  ''' <summary>
  ''' Cuts at the last separator of the original path, checking backslash before slash. "C:\a\b"
  ''' gives "C:\a", but "C:\a\b\" cuts at its final separator and returns "C:\a\b". A path with no
  ''' separator comes back unchanged.
  ''' </summary>
  Public Shared Function GetParentPath(ByVal path As String) As String
    'grab this from File scripting runtime's GetParentFolderName
    'May or may not incude self
    Dim CharRays() As Char = path.ToCharArray
    Dim RemoveEndSign As String
    If CharRays(path.Length - 1) = "\" OrElse CharRays(path.Length - 1) = "/" Then
      RemoveEndSign = path.Substring(0, path.Length - 1)
    Else
      RemoveEndSign = path
    End If

    If path.IndexOf("\") > -1 Then
      Return RemoveEndSign.Substring(0, path.LastIndexOf("\"))
    ElseIf path.IndexOf("/") > -1 Then
      Return RemoveEndSign.Substring(0, path.LastIndexOf("/"))
    Else
      Return path
    End If
  End Function

#Region "Getting Tables Information"
  ''' <summary>
  ''' Empty or whitespace-only input counts 0; whitespace runs collapse to one space before
  ''' splitting, e.g. "a  b\tc" becomes "a b c", giving 3.
  ''' </summary>
  Public Shared Function CountWords(ByVal Words As String) As Long
    Dim Count As Long = 0
    If Words.Trim.Length > 0 Then
      Dim txt As String = Regex.Replace(Words, "\s+", " ")
      Count = txt.Split(chrSpliter).Length()
    End If

    Return Count
  End Function


  ''' <summary>
  ''' Adds an Org_id/Org_Unit_Id filter to each union part that reads from table product, using its
  ''' alias, or "product" when it has none, and doubling apostrophes in the ids. The filter goes
  ''' before the first keyword found among where, group by, having and order by, replacing every
  ''' occurrence of it, or else is appended. For "select * from product p where a=1" with ids X and
  ''' Y, the result is "select * from product p  where p.Org_id='X' and p.Org_Unit_Id='Y'  and a=1".
  ''' </summary>
  Public Shared Function CheckProductSegmentation(ByVal sOriginalSQL As String, ByVal sOrgId As String, ByVal sOrgUnitId As String) As String
    Dim sAliasName As String = ""
    Dim sSegmentation As String = ""
    Dim sllSqlStrings As ArrayList
    Dim sModiiedSQL As New System.Text.StringBuilder
    Dim spliter As Char() = {"|"c}
    Dim i As Integer
    Dim sSplit As String
    Dim sSQL As String


    sllSqlStrings = Utilities.GetSqlStrings(sOriginalSQL)

    If Not sllSqlStrings Is Nothing Then
      For i = 0 To sllSqlStrings.Count - 1
        ' Type is "" for the first part and "union" or "union all" after it, so rejoining type and
        ' SQL with spaces rebuilds the statement.
        sSplit = sllSqlStrings(i).ToString.Split(spliter)(0)
        sSQL = sllSqlStrings(i).ToString.Split(spliter)(1)
        ' The lookup uses lowercased text while the edits below go into the original-case sSQL,
        ' which is why the replaces ignore case.
        If TableNameExistsInSQLStatement(sSQL.ToLower, "Product", sAliasName) Then
          If sAliasName = "" Then sAliasName = "product"
          sSegmentation = String.Format(" where {0}.Org_id='{1}' and {0}.Org_Unit_Id='{2}' ", sAliasName, Replace(sOrgId, "'", "''"), Replace(sOrgUnitId, "'", "''"))
          If sSQL.ToLower.IndexOf(" where ") > -1 Then
            sSegmentation = String.Format(" {0} and ", sSegmentation)
            sSQL = Regex.Replace(sSQL, " where ", sSegmentation, RegexOptions.IgnoreCase)
          ElseIf sSQL.ToLower.IndexOf(" group by ") > -1 Then
            sSegmentation = String.Format(" {0} group by ", sSegmentation)
            sSQL = Regex.Replace(sSQL, " group by ", sSegmentation, RegexOptions.IgnoreCase)
          ElseIf sSQL.ToLower.IndexOf(" having ") > -1 Then
            sSegmentation = String.Format(" {0} having ", sSegmentation)
            sSQL = Regex.Replace(sSQL, " having ", sSegmentation, RegexOptions.IgnoreCase)
          ElseIf sSQL.ToLower.IndexOf(" order by ") > -1 Then
            sSegmentation = String.Format(" {0} order by ", sSegmentation)
            sSQL = Regex.Replace(sSQL, " order by ", sSegmentation, RegexOptions.IgnoreCase)
          Else
            sSQL = String.Format(" {0} {1} ", sSQL, sSegmentation)
          End If
        End If
        ' Append returns the same builder, so the reassignment changes nothing; the empty first
        ' type gives the result a leading space.
        sModiiedSQL = sModiiedSQL.Append(sSplit.ToString)
        sModiiedSQL = sModiiedSQL.Append(" ")
        sModiiedSQL = sModiiedSQL.Append(sSQL.ToString)
        sModiiedSQL = sModiiedSQL.Append(" ")
      Next
    End If

    Return sModiiedSQL.ToString
  End Function

#End Region


  ''' <summary>
  ''' Returns "" unless the file exists with a lowercase .htm or .html extension. When a companion
  ''' "&lt;name&gt;_files" folder exists, each relative "&lt;name&gt;_files/" reference is rewritten
  ''' to that folder's full path plus a backslash. The file is read with Encoding.Default, the
  ''' system ANSI code page.
  ''' </summary>
  Public Shared Function GetHTMLText(ByVal FilePath As String) As String
    Dim sHTML As String = String.Empty

    Dim sFileNameWithoutExtension As String = String.Empty
    Dim sFileExtension As String = String.Empty
    Dim sFolderNTemplateFileName As String = String.Empty
    Dim sWebResourceFolderName As String = String.Empty


    If File.Exists(FilePath) Then
      sFileNameWithoutExtension = Path.GetFileNameWithoutExtension(FilePath)
      sFileExtension = Path.GetExtension(FilePath)

      If StringInArr(sFileExtension, New String() {".htm", ".html"}) Then
        sHTML = File.ReadAllText(FilePath, System.Text.Encoding.Default)
        sWebResourceFolderName = String.Format("{0}_files", sFileNameWithoutExtension)                 'Web resource folder name
        sFolderNTemplateFileName = Path.Combine(Path.GetDirectoryName(FilePath), sWebResourceFolderName)

        If Directory.Exists(sFolderNTemplateFileName) Then
          If sHTML.IndexOf(String.Format("{0}/", sWebResourceFolderName)) > -1 Then
            sHTML = sHTML.Replace(String.Format("{0}/", sWebResourceFolderName), String.Format("{0}\", sFolderNTemplateFileName))
          End If
        End If
      End If
    End If

    Return sHTML
  End Function

  ''' <summary>
  ''' Keeps the first row of each duplicate group: each row is compared with the rows after it, and
  ''' the matches are removed outright. Rows.Count - 1 is re-read on each pass, so the loop follows
  ''' the shrinking table.
  ''' </summary>
  Public Shared Sub RemoveDuplicates(ByVal dataTable As DataTable, ByVal keyColumns As DataColumnCollection)
    Dim index As Integer = 0
    While index < dataTable.Rows.Count - 1
      Dim duplicates() As DataRow = FindDuplicates(dataTable, index, keyColumns)
      If (duplicates.Length > 0) Then
        For Each dup As DataRow In duplicates
          dataTable.Rows.Remove(dup)
        Next
      End If
      ' Only advances index by one; the Math.Min result is discarded.
      Math.Min(Threading.Interlocked.Increment(index), index - 1)
    End While
  End Sub

  ''' <summary>
  ''' Upper-cases database column names, except those starting with "_". When the metadata table has
  ''' the same name, ignoring case, each matching metadata column takes the database column's
  ''' DataType. Columns the metadata table lacks are skipped, because the name indexer yields
  ''' Nothing for them.
  ''' </summary>
  Public Shared Sub ResetColumnAttributes(ByVal MetadataTable As DataTable, ByVal DatabaseTable As DataTable)
    Dim sCaption As String
    Dim MetadataColumn As DataColumn = Nothing
    If Not DatabaseTable Is Nothing Then
      For Each dc As DataColumn In DatabaseTable.Columns
        If Not dc.ColumnName.StartsWith("_") Then
          If dc.ColumnName <> dc.ColumnName.ToUpper Then
            ' Caption falls back to ColumnName when never set, so it is saved and restored to keep
            ' the original-case text after the rename.
            sCaption = dc.Caption
            dc.ColumnName = dc.ColumnName.ToUpper
            dc.Caption = sCaption
          End If
          If Not MetadataTable Is Nothing AndAlso MetadataTable.TableName.ToUpper = DatabaseTable.TableName.ToUpper Then
            MetadataColumn = MetadataTable.Columns(dc.ColumnName)
            If Not MetadataColumn Is Nothing AndAlso MetadataColumn.DataType IsNot dc.DataType Then
              MetadataColumn.DataType = dc.DataType
            End If
          End If
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Collects the rows after sourceNdx whose key columns match the source row. Rows in Deleted
  ''' state are not compared, since reading their current values throws.
  ''' </summary>
  Private Shared Function FindDuplicates(ByVal tbl As DataTable, ByVal sourceNdx As Integer, ByVal keyColumns As DataColumnCollection) As DataRow()
    Dim duplicates As New ArrayList
    Dim sourceRow As DataRow = tbl.Rows(sourceNdx)

    Dim targetNdx As Integer = sourceNdx + 1
    While targetNdx < tbl.Rows.Count

      Dim targetRow As DataRow = tbl.Rows(targetNdx)
      If (targetRow.RowState <> DataRowState.Deleted AndAlso sourceRow.RowState <> DataRowState.Deleted) Then
        If (IsDuplicate(sourceRow, targetRow, keyColumns)) Then
          duplicates.Add(targetRow)
        End If
      End If

      Math.Min(Threading.Interlocked.Increment(targetNdx), targetNdx - 1)
    End While

    Return CType(duplicates.ToArray(GetType(DataRow)), DataRow())
  End Function


  ''' <summary>
  ''' Compares the given row with every row from index 1 on; row 0 is never a candidate, and Deleted
  ''' state is not checked.
  ''' </summary>
  Private Shared Function FindDuplicates(ByVal tbl As DataTable, ByVal sourceRow As DataRow, ByVal keyColumns As DataColumnCollection) As DataRow()
    Dim duplicates As New ArrayList

    Dim targetNdx As Integer = 0 + 1
    While targetNdx < tbl.Rows.Count

      Dim targetRow As DataRow = tbl.Rows(targetNdx)
      If (IsDuplicate(sourceRow, targetRow, keyColumns)) Then
        duplicates.Add(targetRow)
      End If

      Math.Min(Threading.Interlocked.Increment(targetNdx), targetNdx - 1)
    End While

    Return CType(duplicates.ToArray(GetType(DataRow)), DataRow())
  End Function


  ''' <summary>
  ''' A key column is skipped, not counted as a mismatch, when either value is DBNull or the target
  ''' value reads as the text of Integer.MaxValue, so rows whose key columns are all skipped count
  ''' as duplicates. Other values must match directly or as strings, e.g. 5 and "5", and the first
  ''' mismatch ends the loop.
  ''' </summary>
  Private Shared Function IsDuplicate(ByVal sourceRow As DataRow, ByVal targetRow As DataRow, ByVal keyColumns As DataColumnCollection) As Boolean
    Dim MatchedAll As Boolean = True
    For Each dc As DataColumn In keyColumns
      If TypeOf (targetRow(dc)) Is DBNull OrElse TypeOf (sourceRow(dc.Ordinal)) Is DBNull Then
      ElseIf CStr(targetRow.Item(dc)) = Integer.MaxValue.ToString Then
      Else
        If MatchedAll AndAlso sourceRow(dc.Ordinal) = targetRow(dc) Then
          MatchedAll = True
        ElseIf CStr(sourceRow(dc.Ordinal)) = CStr(targetRow.Item(dc)) Then
          MatchedAll = True
        Else
          MatchedAll = False
        End If
        If Not MatchedAll Then Exit For
      End If
    Next
    Return MatchedAll
  End Function

  ''' <summary>
  ''' Keeps the lowercased text between the first " from " and the next " from " or " where ", turns
  ''' join modifiers into plain " join ", then splits on joins or, without any, on commas. Returns
  ''' Nothing without " from ". E.g. "select * from dbo.orders o, product p where x=1" yields
  ''' "orders|o" and "product|p".
  ''' </summary>
  Private Shared Function GetAllSqlTables(ByVal SQL As String) As ArrayList
    Dim arrTableNameArray As String()
    SQL = SQL.ToLower
    arrTableNameArray = FrmSplitter1.Split(SQL.Trim)


    If arrTableNameArray.Length > 1 Then
      arrTableNameArray = WhereSplitter.Split(arrTableNameArray(1).Trim)
    Else
      ' No Tables testing was found in this string
      Return Nothing
    End If
    SQL = arrTableNameArray(0)

    ' bug opening dialog box for version.sql and rulesview.sql  whic are 2 sql views that have no dbo.
    SQL = SQL.Replace(" inner ", " ")
    SQL = SQL.Replace(" outer ", " ")
    SQL = SQL.Replace(" left ", " ")
    SQL = SQL.Replace(" right ", " ")
    SQL = SQL.Replace(" full ", " ")
    SQL = SQL.Replace(" cross ", " ")
    arrTableNameArray = JoinSplitter.Split(SQL)
    If arrTableNameArray.Length > 1 Then
      Return GetTables(arrTableNameArray)
    Else
      arrTableNameArray = CommaSplitter.Split(SQL)
      Return GetTables(arrTableNameArray)
    End If

  End Function

  ''' <summary>
  ''' Each piece becomes "name|alias": "t as x" takes the word after "as", else the second word is
  ''' the alias. That alias is cleared when it is order, group, by or having, as in "product order
  ''' by name".
  ''' </summary>
  Private Shared Function GetTables(ByVal sarrTableNameArray As String()) As ArrayList
    Dim llTables As New ArrayList
    Dim i As Integer
    Dim sarrTables() As String
    Dim sTableAlias As String = ""
    Dim sTableName As String = ""

    For i = 0 To sarrTableNameArray.Length - 1
      sarrTables = AsSplitter.Split(sarrTableNameArray(i).Trim)
      If sarrTables.Length > 1 Then
        sTableName = RemoveDbo(sarrTables(0).Trim)
        sarrTables = SpaceSplitter.Split(sarrTables(1).Trim)
        sTableAlias = sarrTables(0).Trim
        llTables.Add(sTableName & "|" & sTableAlias)
      Else
        sarrTables = SpaceSplitter.Split(sarrTableNameArray(i).Trim)
        sTableName = RemoveDbo(sarrTables(0).Trim)
        If sarrTables.Length >= 2 Then
          sTableAlias = sarrTables(1).Trim
          If StringInArr(sTableAlias, New String() {"order", "group", "by", "having"}) Then
            sTableAlias = ""
          End If
        End If
        llTables.Add(sTableName & "|" & sTableAlias)
      End If
    Next
    Return llTables
  End Function

  ''' <summary>
  ''' Drops the "(+)" marker and any owner prefix, lowercasing the rest: "dbo.Product" becomes
  ''' "product".
  ''' </summary>
  Private Shared Function RemoveDbo(ByVal sTableName As String) As String
    sTableName = sTableName.Replace("(+)", "")
    If sTableName.Split(charDot).Length > 1 Then
      Return sTableName.Split(charDot)(1).ToLower
    Else
      Return sTableName.ToLower
    End If
  End Function

  ''' <summary>
  ''' TableAlias is reset, then taken from the first entry whose name equals the lowercased
  ''' TableName; True with "" means the table has no alias.
  ''' </summary>
  Public Shared Function TableNameExistsInSQLStatement(ByVal SQL As String, ByVal TableName As String, ByRef TableAlias As String) As Boolean
    Dim llTables As ArrayList = GetSqlTables(SQL)
    TableName = TableName.ToLower
    TableAlias = ""
    Dim splitter As Char() = {"|"c}
    Dim i As Integer
    If Not llTables Is Nothing Then
      For i = 0 To llTables.Count - 1
        If StringsEqual(llTables(i).ToString.Split(splitter)(0), TableName) Then
          TableAlias = llTables(i).ToString.Split(splitter)(1)
          Return True
        End If
      Next
    End If
    Return False
  End Function


  ''' <summary>
  ''' Turns a Nothing from GetAllSqlTables into an empty list and trims each entry.
  ''' </summary>
  Public Shared Function GetSqlTables(ByVal SQL As String) As ArrayList
    Dim llTables As New ArrayList
    Dim i As Integer

    Dim llAllTables As ArrayList = Utilities.GetAllSqlTables(SQL)

    If Not llAllTables Is Nothing AndAlso llAllTables.Count > 0 Then

      For i = 0 To llAllTables.Count - 1
        llTables.Add(llAllTables(i).ToString.Trim)
      Next
    End If
    Return llTables

  End Function


  ''' <summary>
  ''' Splits only on lowercase " union " after collapsing whitespace. Later parts containing "all "
  ''' are typed "union all" and have every "all " removed, others "union". E.g. "select a from t
  ''' union all select b from u" gives "|select a from t" and "union all|select b from u".
  ''' </summary>
  Public Shared Function GetSqlStrings(ByVal SQL As String) As ArrayList
    Dim sType As String = ""
    Dim i As Integer

    Dim llSqlStrings As New ArrayList

    SQL = Regex.Replace(SQL, "\s+", " ")
    Dim sarrSqlStrings As String() = UnionSplitter.Split(SQL)
    For i = 0 To sarrSqlStrings.Length - 1
      ' I thing we sholud not call the below "String" union that is a SQL statment
      ' it is in-fact adding another union to you SQL statment when it should simply be
      ' splitting the string into other strings wihout lookking at unions.
      ' I think we should call this "strings"
      If i > 0 Then

        If sarrSqlStrings(i).ToLower.IndexOf("all ") >= 0 Then
          sType = "union all"
          sarrSqlStrings(i) = sarrSqlStrings(i).Replace("all ", "").ToString
        Else
          sType = "union"
        End If
      End If
      llSqlStrings.Add(sType & "|" & sarrSqlStrings(i).ToString.Trim)
    Next
    Return llSqlStrings

  End Function

#Region "Cast Types"
  ''' <summary>
  ''' Uses the runtime type's short Name: 5 gives "Int32", so True; a string gives "String", so
  ''' False.
  ''' </summary>
  Public Shared Function IsNumeric(ByVal type As Object) As Boolean
    Return IsNumeric(type.GetType.Name)
  End Function

  Public Shared Function IsNumeric(ByVal type As System.Type) As Boolean
    Return IsNumeric(type.Name)
  End Function

  ''' <summary>
  ''' Byte, Char and Boolean are not counted as numeric.
  ''' </summary>
  Public Shared Function IsNumeric(ByVal type As System.TypeCode) As Boolean
    Select Case type
      Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.SByte, TypeCode.Single, TypeCode.Decimal, TypeCode.Double, TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64

        Return True
      Case Else
        Return False
    End Select
  End Function

  ''' <summary>
  ''' Accepts Type.Name forms, the VB spellings Integer and Long, and all of them with a "System."
  ''' prefix; matching is case-sensitive.
  ''' </summary>
  Public Shared Function IsNumeric(ByVal type As String) As Boolean
    Select Case type
      Case "Decimal", "Double", "Int16", "Int32", "Int64", _
           "Integer", "Long", "SByte", "Single", "UInt16", "UInt32", "UInt64"

        Return True
      Case "System.Decimal", "System.Double", "System.Int16", "System.Int32", "System.Int64", _
          "System.Integer", "System.Long", "System.SByte", "System.Single", "System.UInt16", "System.UInt32", "System.UInt64"

        Return True
      Case Else

        Return False
    End Select
  End Function

  ''' <summary>
  ''' False when exactly one value is DBNull, or when a String would become a Boolean; anything
  ''' else, including two DBNulls, gives True.
  ''' </summary>
  Public Shared Function CanCast(ByVal oldValue As Object, ByVal newValue As Object) As Boolean
    Dim Can As Boolean = True
    If TypeOf oldValue Is System.DBNull AndAlso Not TypeOf newValue Is System.DBNull Then
      Return False
    ElseIf Not TypeOf oldValue Is System.DBNull AndAlso TypeOf newValue Is System.DBNull Then
      Return False
    Else
      If TypeOf oldValue Is String AndAlso TypeOf newValue Is Boolean Then Can = False
    End If
    Return Can
  End Function
#End Region


#Region "IDisposable Implementation"

  ''' <summary>
  ''' Clears the shared fields, so disposing any instance drops the last loaded assembly and type
  ''' for all callers.
  ''' </summary>
  Public Sub Dispose() Implements IDisposable.Dispose
    ' Dispose of objects.
    _ASM = Nothing
    _Type = Nothing
  End Sub

#End Region


End Class
End Namespace
