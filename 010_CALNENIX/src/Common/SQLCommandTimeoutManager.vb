' Resolves an integer command timeout for a SQL text from configuration settings.
' GetCommandTimeout picks a stored procedure name out of the text and, when one is found, tries a
' per-procedure key, then a shared stored-procedure key, then the default key; the DDL variant
' skips the procedure keys. Each lookup treats a missing or unparsable value as 0, and 0 means
' unset, so every chain ends at 30.
Imports System.Text.RegularExpressions

Namespace Common
<Serializable> Public Class SQLCommandTimeoutManager
    Public Shared Function GetCommandTimeout(ByVal SQL As String) As Integer
        Dim StoredProcedureName As String = GetStoredProcedureName(SQL.Trim())
        If StoredProcedureName.Length > 0 Then
            Return GetStoredProcedureTimeout(StoredProcedureName)
        Else
            Return GetDefaultTimeout()
        End If
    End Function

    ''' <summary>
    ''' For procedure GetOrders the keys tried are SQLConnectionTimeOut.GetOrders, then
    ''' SQLConnectionTimeOut.StoredProcedure, then SQLConnectionTimeOut.Default.
    ''' </summary>
    Public Shared Function GetStoredProcedureTimeout(ByVal StoredProcedureName As String) As Integer
        Dim SQLTimeout As Integer = 30
        SQLTimeout = GetConfigValue("SQLConnectionTimeOut." & StoredProcedureName)
        If SQLTimeout = 0 Then
            SQLTimeout = GetConfigValue("SQLConnectionTimeOut.StoredProcedure")
            If SQLTimeout = 0 Then
                SQLTimeout = GetDefaultTimeout()
                If SQLTimeout = 0 Then SQLTimeout = 30
            End If
        End If
        Return SQLTimeout
    End Function

    Public Shared Function GetDDLCommandTimeout() As Integer
        Dim SQLTimeout As Integer = 0
        SQLTimeout = GetConfigValue("SQLConnectionTimeOut.DDLCommand")
        If SQLTimeout = 0 Then
            SQLTimeout = GetDefaultTimeout()
            If SQLTimeout = 0 Then SQLTimeout = 30
        End If
        Return SQLTimeout
    End Function

    Public Shared Function GetDefaultTimeout() As Integer
        Dim SQLTimeout As Integer = GetConfigValue("SQLConnectionTimeOut.Default")
        If SQLTimeout = 0 Then SQLTimeout = 30
        Return SQLTimeout
    End Function

    Private Shared Function GetConfigValue(ByVal Param As String) As Integer
        Dim Value As Integer = 0
        Dim ConfigValue As String = ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue(Param)
        ' TryParse leaves 0 on failure, so "abc" and a configured "0" both read as unset.
        If Not String.IsNullOrEmpty(ConfigValue) Then Integer.TryParse(ConfigValue, Value)
        Return Value
    End Function

    ''' <summary>
    ''' Returns empty when the text starts with insert, update, select, delete, set or grant, or
    ''' wraps one in exec('...'). Otherwise it splits into word tokens: after a leading exec the
    ''' second token is taken, else the first, so "exec GetOrders 5" and "GetOrders 5" both give
    ''' GetOrders.
    ''' </summary>
    Private Shared Function GetStoredProcedureName(ByVal SQL As String) As String
        Dim StoredProceudure As String = String.Empty
        If Not Regex.IsMatch(SQL,
                             "^\binsert\b|^\bupdate\b|^\bselect\b|^\bdelete\b|^\bset\b|^\bgrant\b|\bexec\b\s*[\(]\s*\'\b(?:insert|update|delete|set|grant)\b",
                             RegexOptions.IgnoreCase Or
                             RegexOptions.IgnorePatternWhitespace) Then
            Dim rx As Regex = New Regex("\b\w+\b", RegexOptions.IgnoreCase Or RegexOptions.IgnorePatternWhitespace)
            Dim matches As MatchCollection = rx.Matches(SQL)
            If matches.Count > 1 AndAlso Regex.IsMatch(SQL, "\b^exec\b", RegexOptions.IgnoreCase) Then
                StoredProceudure = matches.Item(1).Value
            ElseIf matches.Count > 0 Then
                StoredProceudure = matches.Item(0).Value
            End If
        End If
        Return StoredProceudure
    End Function
End Class
End Namespace
