' Builds a parameterised INSERT statement in which each parameter item supplies both the target
' column and its placeholder, so the column list and the VALUES list line up position by position.
Imports System.Text

Namespace SqlObjects

    <Serializable()>
    Public Class InsertRequest
        Inherits BaseRequest
        Implements IInsertRequest

        Protected Sub New()
            MyBase.New()
            IndentLevel = 1
        End Sub
        Public Sub New(TableName As String)
            Me.New
            Name = TableName
        End Sub

        Protected Overrides Function BuildSQL() As String

            ' With a Nothing or empty parameter collection the result is an empty string rather
            ' than an INSERT with no columns.
            If Me.Parameters IsNot Nothing AndAlso Me.Parameters.Count > 0 Then

                Dim val_sql As StringBuilder = New StringBuilder
                Dim sbColumns As StringBuilder
                Dim sbParameters As StringBuilder
                Dim param As IParameterItem
                ' Counts the items to decide where commas go; as an Int16 it overflows once there
                ' are more than 32767 parameters.
                Dim columnNumber As Int16 = 0

                With val_sql
                    .Append("Insert Into ")
                    .Append(InsertTabs(0))
                    .Append(QualifiedName)
                    .Append(Environment.NewLine)
                End With

                sbColumns = New StringBuilder
                sbParameters = New StringBuilder

                columnNumber = 0
                sbColumns.Append("(")
                sbParameters.Append(" Values (")
                For Each param In Parameters
                    columnNumber += 1
                    With sbColumns
                        .Append(param.Column.QualifiedName)
                        ' A comma follows every item except the last, so two items with columns A
                        ' and B and names @a and @b give (A,B) Values (@a,@b).
                        If columnNumber < Me.Parameters.Count Then
                            .Append(",")
                        End If
                    End With
                    With sbParameters
                        .Append(param.ParameterName)
                        If columnNumber < Me.Parameters.Count Then
                            .Append(",")
                        End If
                    End With
                Next
                sbColumns.Append(")")
                sbParameters.Append(")")

                val_sql.Append(sbColumns.ToString)
                val_sql.Append(sbParameters.ToString)

                Return val_sql.ToString

            Else
                Return ""

            End If

        End Function

    End Class

End Namespace
