Namespace SqlObjects
''' <summary>
''' Increases or Decreases the Tabs used when writing SQL Statements
''' </summary>
<Serializable()> _
Public Class TabHelper
    ''' <summary>
    ''' Character code 9 is the tab character.
    ''' </summary>
    Protected C_TAB_CHAR As Short = 9

    Private _indent As Integer = 0

    ''' <summary>
    ''' Increases the Tab Depth
    ''' </summary>
    Public Sub Indent()
        _indent += 1
    End Sub

    ''' <summary>
    ''' Reduces the Tab Depth
    ''' </summary>
    Public Sub Unindent()
        ' There is no lower bound. A negative depth makes GetTabs throw, because a string cannot
        ' have a negative length.
        _indent -= 1
    End Sub

    ''' <summary>
    ''' Returns the Correct Tab Spacing
    ''' </summary>
    Public Function GetTabs() As String
        ' Returns one tab per indent level, or an empty string at depth 0.
        Return New String(ChrW(C_TAB_CHAR), _indent)
    End Function

    ''' <summary>
    ''' Returns the given number of tabs
    ''' </summary>
    Public Function GetTabs(ByVal indent As Integer) As String
        Return New String(ChrW(C_TAB_CHAR), indent)
    End Function

End Class
End Namespace
