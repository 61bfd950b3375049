' Turns a select request into a row count by replacing its select list with Count(*), optionally
' named with a bracketed alias.
Imports System.Text

Namespace SqlObjects

    <Serializable()>
    Public Class RowCountRequest
        Inherits SelectRequest

        ''' <summary>
        ''' Defaults to empty so the Length check works when no alias is given; passing Nothing to
        ''' the two-argument constructor makes that check throw.
        ''' </summary>
        Private _ReturnValueAlias As String = ""

        Protected Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal Name As String)

            MyBase.New(Name)

        End Sub

        Public Sub New(ByVal Name As String, ByVal ReturnValueAlias As String)

            Me.New(Name)

            _ReturnValueAlias = ReturnValueAlias

        End Sub

        Protected Overrides Function BuildSelectClause() As String

            Dim sql As New StringBuilder

            With sql
                .Append("Select")
                .Append(InsertTabs(1))
                .Append("Count(*) ")

                ' An alias of "Total" gives Count(*) [Total], and an empty alias leaves the column
                ' unnamed.
                If _ReturnValueAlias.Length > 0 Then
                    .Append("[" & _ReturnValueAlias & "]")
                End If

                .Append(Environment.NewLine)
                .Append(InsertTabs(1))
            End With

            Return sql.ToString

        End Function

    End Class

End Namespace
