Imports System.Text

Namespace SqlObjects
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' The UpdateRequest class represent the update sql clause of a fully encapsulated SQL query
    ''' form against the dataobjects used within its contained collections.
    ''' </summary>
    <Serializable()> Public Class UpdateRequest
        Inherits SelectRequest
        Implements IUpdateRequest

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Default Constructor
        ''' </summary>
        Protected Sub New()
            MyBase.New()
        End Sub

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' New Update Request
        ''' </summary>
        ''' <param name="TableName">Name of the table to be updated (or View theoretically)</param>
        Public Sub New(ByVal TableName As String)
            Me.New()
            Me.Name = TableName
        End Sub

#Region "Public Method and Property Overriding and Shadowing"

        Private _UpdateParameters As IParameterItems = New ParameterItems
        Public ReadOnly Property UpdateParameters() As IParameterItems Implements IUpdateRequest.UpdateParameters
            Get
                Return (_UpdateParameters)
            End Get
        End Property

#End Region

#Region "Protected Method Overriding and Shadowing"
        ''' <summary>
        ''' Returns an empty string when there are no update parameters. Otherwise it writes Update
        ''' and the name, a Set list, then the base From and Where clauses; Group By and Order By
        ''' are never added.
        ''' </summary>
        Protected Overrides Function BuildSQL() As String

            ' FORMAT:
            ' UPDATE table_name
            ' SET column1=value1,column2=value2,...

            Dim paramCount As Short
            Dim sb_Output As StringBuilder
            Dim paramItem As IParameterItem

            ' Build the update parameters on this table (if any)
            If Not Me.UpdateParameters Is Nothing AndAlso Me.UpdateParameters.Count > 0 Then
                sb_Output = New StringBuilder

                With sb_Output

                    ' Start off with the table name
                    .Append("Update" & vbTab)
                    .Append(Me.QualifiedName)
                    .Append(Environment.NewLine)

                    ' Record the column name and values
                    If (Me.UpdateParameters.Count > 0) Then
                        sb_Output.Append("Set")
                        sb_Output.Append(MyBase.InsertTabs(0))
                    End If

                    paramCount = 0
                    For Each paramItem In Me.UpdateParameters
                        paramCount += 1

                        With sb_Output
                            ' Record the column=value pair
                            .Append(paramItem.Table.QualifiedAlias + "." + paramItem.Column.QualifiedName)
                            .Append("=")

                            ' Put the value placeholder in the update sql syntax
                            paramItem.ParameterName = "New" & paramItem.Name
                            .Append(paramItem.ParameterName)

                            ' Add the command terminator if its not the last item
                            If paramCount < Me.UpdateParameters.Count Then
                                .Append(",")
                            End If
                            .Append(Environment.NewLine)
                        End With
                    Next paramItem

                    ' Create the from clause
                    sb_Output.Append(MyBase.BuildFromClause())

                    ' Create the where clause
                    sb_Output.Append(MyBase.BuildWhereClause())

                    ' No need to build the group by or order by with the update command

                End With

                ' And this returns our UPDATE sql statement...
                Return sb_Output.ToString

            Else
                Return ""
            End If

        End Function
#End Region

    End Class
End Namespace
