Namespace SqlObjects
    ''' <summary>
    ''' Holds the parameter items for an insert, plus the target table name and alias.
    ''' </summary>
    <Serializable()>
    Public Class InsertColumns
        Inherits BaseCollection
        Implements IInsertColumns


#Region "  Class Properties"


        Public ReadOnly Property Item(ByVal Index As Integer) As IParameterItem
            Get
                ' Valid indexes are 0 to Count-1. On an empty collection the message reads
                ' "between 0 and -1".
                If Index >= 0 AndAlso Index <= Me.List.Count - 1 Then
                    Return DirectCast(Me.List(Index), IParameterItem)
                End If
                Throw New ArgumentException("Parameter Index must be between 0 and " & (Me.List.Count - 1))
            End Get
        End Property
        ''' <summary>
        ''' Returns the Alias with the square brackets if they were present in the 
        ''' ItemAlias.  No error checking is done.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property QualifiedAliasName As String Implements IInsertColumns.QualifiedAliasName
            Get
                ' TableAlias starts as Nothing and must be set before this is read.
                Return QualifiedObjectName(Me.TableAlias)
            End Get
        End Property
        ''' <summary>
        ''' Returns the Item Name with the square brackets if they were present in the 
        ''' ItemName.  No error checking is done.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property QualifiedTableName As String Implements IInsertColumns.QualifiedTableName
            Get
                ' TableName must be set before this is read.
                Return QualifiedObjectName(Me.TableName)
            End Get
        End Property

        Public Property TableAlias As String Implements IInsertColumns.TableAlias

        Public Property TableName As String Implements IInsertColumns.TableName

#End Region 'Class Properties

#Region "  Class Methods"

        ''' <summary>
        ''' Adds given parameter to the list
        ''' </summary>
        ''' <param name="Item">Parameter to be added</param>
        ''' <returns>
        ''' Returns the position of the added item in the List
        ''' </returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal Item As IParameterItem) As Integer Implements IInsertColumns.Add
            Dim Index As Integer
            ' An item already present, by Equals, is replaced at its existing index. There are no
            ' duplicates, and the position is kept.
            If Me.List.Contains(Item) Then
                Index = Me.List.IndexOf(Item)
                Me.List(Index) = Item
            Else
                Index = Me.List.Add(Item)
            End If
            Return Index
        End Function 'Add

        Public Sub Remove(ByVal Item As IParameterItem) Implements IInsertColumns.Remove
            ' Removing an item that is not present does nothing.
            If Me.List.Contains(Item) Then
                Me.List.Remove(Item)
            End If
        End Sub

#End Region 'Class Methods

    End Class
End Namespace
