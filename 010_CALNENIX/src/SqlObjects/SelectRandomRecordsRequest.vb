' Picks a random sample of rows by wrapping the ordinary select in a local dynamic server-side
' cursor and fetching chosen row offsets one by one. ProvideRowCountRequest switches between two
' modes: when it is set, SQL returns a Count(*) query; otherwise SQL needs TotalRowsInTable to
' hold the table's row count so it can draw distinct positions below it. Each read of SQL draws a
' fresh sample.
Imports System.Text

Namespace SqlObjects

    <Serializable()>
    Public Class SelectRandomRecordsRequest
        Inherits SelectRequest

        Protected Sub New(rowsToSelect As Integer)
            MyBase.New()
            Me.RowsToSelect = rowsToSelect
        End Sub

        Public Sub New(Name As String, rowsToSelect As Integer)
            MyBase.New(Name)
            Me.RowsToSelect = rowsToSelect
        End Sub

        Private _val_RowsToSelect As Integer

        Public Property RowsToSelect As Integer
            Get
                Return _val_RowsToSelect
            End Get
            Set(value As Integer)
                _val_RowsToSelect = value
            End Set
        End Property

        Private _val_TotalRowsInTable As Integer

        Public Property TotalRowsInTable As Integer
            Get
                Return _val_TotalRowsInTable
            End Get
            Set(value As Integer)
                _val_TotalRowsInTable = value
            End Set
        End Property

        Private _val_ProvideRowCountRequest As Boolean

        Public Property ProvideRowCountRequest As Boolean
            Get
                Return _val_ProvideRowCountRequest
            End Get
            Set(value As Boolean)
                _val_ProvideRowCountRequest = value
            End Set
        End Property

        ''' <summary>
        ''' In count mode the select list becomes Count(*), the same clause the row count request
        ''' builds when it has no alias.
        ''' </summary>
        Protected Overrides Function BuildSelectClause() As String
            If ProvideRowCountRequest Then
                Dim countClause As New StringBuilder
                With countClause
                    .Append("Select")
                    .Append(InsertTabs(1))
                    .Append("Count(*) ")
                    .Append(Environment.NewLine)
                    .Append(InsertTabs(1))
                End With
                Return countClause.ToString
            Else
                Return MyBase.BuildSelectClause()
            End If
        End Function

        Public Overrides ReadOnly Property SQL As String
            Get

                If ProvideRowCountRequest Then
                    Return BuildSQL()
                Else
                    Dim sqlText As StringBuilder = New StringBuilder
                    Dim rnd As Random = New Random
                    Dim cursorIsAtRelativePosition As Integer = -1
                    Dim relativePosition As Integer = 0
                    Dim relativePositions() As Integer
                    Dim rowsSelected As Hashtable = New Hashtable

                    ' Reading SQL caps RowsToSelect at TotalRowsInTable and keeps the capped
                    ' value. With a total of 0, no positions are drawn and the cursor is opened
                    ' and closed without any fetch.
                    If RowsToSelect > TotalRowsInTable Then
                        RowsToSelect = TotalRowsInTable
                    End If

                    sqlText.Append("DECLARE Table_Cursor CURSOR LOCAL DYNAMIC FOR" & Environment.NewLine)
                    sqlText.Append(BuildSQL() & Environment.NewLine)
                    sqlText.Append("FOR READ ONLY " & Environment.NewLine)
                    sqlText.Append("" & Environment.NewLine)
                    sqlText.Append("" & Environment.NewLine)
                    sqlText.Append("OPEN Table_Cursor" & Environment.NewLine)
                    sqlText.Append("" & Environment.NewLine)

                    ' Random.Next(n) returns 0 to n-1, and the Hashtable keys act as a set of
                    ' distinct positions, so repeated draws are ignored; the cap above leaves
                    ' enough distinct values for the loop to end.
                    While (rowsSelected.Count < RowsToSelect)
                        relativePosition = rnd.Next(TotalRowsInTable)
                        If Not rowsSelected.Contains(relativePosition) Then
                            rowsSelected.Item(relativePosition) = Nothing
                        End If
                    End While

                    relativePositions = CType(Array.CreateInstance(GetType(Integer), rowsSelected.Count), Integer())
                    rowsSelected.Keys.CopyTo(relativePositions, 0)
                    ' Sorting lets every FETCH move forward with a positive offset.
                    Array.Sort(relativePositions)

                    ' Position -1 stands for "before the first row", and each offset is relative
                    ' to the previous pick: positions 2, 5 and 9 give FETCH RELATIVE 3, 3 and 4,
                    ' landing on the third, sixth and tenth rows.
                    cursorIsAtRelativePosition = -1
                    For Each relativePosition In relativePositions
                        ' Each FETCH without INTO returns its own one-row result set.
                        sqlText.Append("FETCH RELATIVE " & (relativePosition - cursorIsAtRelativePosition).ToString & " FROM Table_Cursor" & Environment.NewLine)
                        cursorIsAtRelativePosition = relativePosition
                    Next

                    sqlText.Append("" & Environment.NewLine)
                    sqlText.Append("CLOSE Table_Cursor" & Environment.NewLine)
                    sqlText.Append("DEALLOCATE Table_Cursor" & Environment.NewLine)
                    sqlText.Append("" & Environment.NewLine)

                    Return sqlText.ToString
                End If
            End Get
        End Property

    End Class

End Namespace
