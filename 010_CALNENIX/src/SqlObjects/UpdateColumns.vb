' Holds the parameter items for an update, together with the target table name and alias and their
' bracketed forms.
Namespace SqlObjects
    <Serializable()>
    Public Class UpdateColumns
        Inherits BaseCollection
        Implements IUpdateColumns


#Region "  Class Properties"


        Public ReadOnly Property Item(ByVal Index As Integer) As IParameterItem
            Get
                ' Valid indexes run from 0 to Count - 1; anything else raises ArgumentException,
                ' and on an empty list the message reads between 0 and -1.
                If Index >= 0 AndAlso Index <= Me.List.Count - 1 Then
                    Return DirectCast(Me.List(Index), IParameterItem)
                End If
                Throw New ArgumentException("Parameter Index must be between 0 and " & (Me.List.Count - 1))
            End Get
        End Property

        Public ReadOnly Property QualifiedAliasName As String Implements IUpdateColumns.QualifiedAliasName
            Get
                ' Uses BaseCollection's bracketing, so a blank alias gives an empty string.
                Return QualifiedObjectName(Me.TableAlias)
            End Get
        End Property
        Public ReadOnly Property QualifiedTableName As String Implements IUpdateColumns.QualifiedTableName
            Get
                Return QualifiedObjectName(Me.TableName)
            End Get
        End Property

        Public Property TableAlias As String Implements IUpdateColumns.TableAlias

        Public Property TableName As String Implements IUpdateColumns.TableName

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
        Public Function Add(ByVal Item As IParameterItem) As Integer Implements IUpdateColumns.Add
            Dim Index As Integer
            ' Contains and IndexOf compare by Equals, so an item equal to one already held
            ' replaces it in place and returns its index. Example: adding a, b, then a again
            ' returns 0, 1, 0 and leaves two items.
            If Me.List.Contains(Item) Then
                Index = Me.List.IndexOf(Item)
                Me.List(Index) = Item
            Else
                Index = Me.List.Add(Item)
            End If
            Return Index
        End Function 'Add

        Public Sub Remove(ByVal Item As IParameterItem) Implements IUpdateColumns.Remove
            ' The check skips CollectionBase's removal when the item is absent, which would
            ' otherwise throw ArgumentException.
            If Me.List.Contains(Item) Then
                Me.List.Remove(Item)
            End If
        End Sub

#End Region 'Class Methods

    End Class
End Namespace
