Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports System.Collections

Namespace SqlObjects
''' <summary>
'''   Container for <see cref="CALNENIX.SqlObjects.ISelectTable"/> implementors.
''' </summary>
<Serializable()>
Public Class SelectTables
	Inherits CollectionBase
	Implements ISelectTables
    ''' <summary>
    '''   Adds the specified <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance.
    ''' </summary>
    ''' <param name="Item">
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance to add.
    ''' </param>
    ''' <returns>
    '''   Index of the specified <paramref name="Item"/> in the current <see cref="CALNENIX.SqlObjects.SelectTables"/> instance container.
    ''' </returns>
    ''' <remarks>
    '''   If the specified <paramref name="Item"/> is already contained in the container then no additional instances will be added.
    ''' </remarks>
    Public Function Add(ByVal Item As ISelectTable) As Integer Implements ISelectTables.Add
        ' Duplicates are detected through the item's Equals. A duplicate adds nothing and returns
        ' its existing index.
        If Not MyBase.List.Contains(Item) Then
            Return MyBase.List.Add(Item)
        Else
            Return MyBase.List.IndexOf(Item)
        End If
    End Function

	''' <summary>
    '''   Adds an instance of <see cref="CALNENIX.SqlObjects.SelectTable"/> class to the container.
    ''' </summary>
    ''' <param name="Name">
    '''   Name of table to add.
    ''' </param>
    ''' <returns>
    '''   Index of the added database table.
    ''' </returns>
    Public Function Add(ByVal Name As String) As Integer Implements ISelectTables.Add
        ' The name doubles as the alias, which is the pairing that Remove(Name) matches.
        Return Add(Name, Name)
    End Function

    ''' <summary>
    '''   Adds an instance of <see cref="CALNENIX.SqlObjects.SelectTable"/> class to the container.
    ''' </summary>
    ''' <param name="Name">
    '''   Name of the table to add.
    ''' </param>
    ''' <param name="Alias">
    '''   Alias of the table to add.
    ''' </param>
    ''' <returns>
    '''   Index of the added database table.
    ''' </returns>
	Public Function Add(ByVal Name As String, ByVal [Alias] As String) As Integer Implements SqlObjects.ISelectTables.Add
		Return Add(New SelectTable(Name, [Alias]))
	End Function


    ''' <summary>
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instances with the specified name will be removed from the container.
    ''' </summary>
    ''' <param name="Name">
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance name.
    ''' </param>
    Public Overloads Sub Remove(ByVal Name As String) Implements ISelectTables.Remove
		' This matches only an entry whose alias equals its name. A table added with a different
		' alias stays in the collection.
		Remove(Name, Name)
	End Sub

    ''' <summary>
    '''   Removes <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance with the specified name and alias.
    ''' </summary>
    ''' <param name="TableName">
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance name.
    ''' </param>
    ''' <param name="Alias">
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance alias.
    ''' </param>
    ''' <remarks>
    '''   Only the first instance with the specified name and alias will be removed from the container.
    ''' </remarks>
	Public Overloads Sub Remove(ByVal TableName As String, ByVal [Alias] As String) Implements ISelectTables.Remove
		Dim i As Integer
		For i = 0 To Count - 1
			' This compares exactly, unlike the case-insensitive indexers. Exit For is required
			' because the loop bound is stale after RemoveAt.
			If Me(i).Name = TableName AndAlso Me(i).Alias = [Alias] Then
				RemoveAt(i)
				Exit For
			End If
		Next
	End Sub

    ''' <summary>
    '''   Removes the specified <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance from the collection.
    ''' </summary>
    ''' <param name="Item">
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance to remove.
    ''' </param>
    Public Overloads Sub Remove(ByVal Item As ISelectTable) Implements ISelectTables.Remove
        ' CollectionBase.List.Remove throws ArgumentException for an item it does not hold. The
        ' Contains check makes removing an absent item do nothing.
        If MyBase.List.Contains(Item) Then
            MyBase.List.Remove(Item)
        End If
    End Sub

    ''' <summary>
    '''   Gets the <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance at the specified index.
    ''' </summary>
    ''' <param name="Index">
    '''   Index of the <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance to return.
    ''' </param>
    ''' <returns>
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance at the specified <paramref name="Index"/>.
    ''' </returns>
    ''' <remarks>
    '''   An exception is thrown if the specified <paramref name="Index"/> is out of <see cref="CALNENIX.SqlObjects.SelectTables"/> container bounds.
    ''' </remarks>
    Public Default ReadOnly Property Item(ByVal Index As Integer) As ISelectTable Implements ISelectTables.Item
        Get
            ' An out-of-range index throws IndexOutOfRangeException. With Count 0 the message
            ' reads "between 0 and -1".
            If Index >= 0 AndAlso Index <= MyBase.List.Count - 1 Then
                Return CType(MyBase.List.Item(Index), ISelectTable)
            Else
                Throw New IndexOutOfRangeException("Index must be a value between 0 and " & (MyBase.List.Count - 1).ToString())
            End If
        End Get
    End Property

    ''' <summary>
    '''   Returns the first <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance with the specified name.
    ''' </summary>
    ''' <param name="TableName">
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance name.
    ''' </param>
    ''' <returns>
    '''   The first <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance with the specified name.
    ''' </returns>
    ''' <remarks>
    '''   If there are no instances with the specified name in the container a <b>null</b> reference is returned.
    ''' </remarks>
    Public Default ReadOnly Property Item(ByVal TableName As String) As ISelectTable Implements ISelectTables.Item
        Get
            Dim TableItem As ISelectTable
            ' All names are searched before any alias. With tables [A aliased "b", B aliased "x"],
            ' Item("b") returns B through its name rather than A through its alias.
            For Each TableItem In MyBase.List
                If TableItem.Name.ToString.ToLower = TableName.ToString.ToLower Then
                    Return TableItem
                End If
            Next

            Dim TableItemAlias As ISelectTable
            For Each TableItemAlias In MyBase.List
                ' The alias pass runs only when no table name matched. A stored Nothing alias
                ' throws NullReferenceException here.
                If TableItemAlias.Alias.ToString.ToLower = TableName.ToString.ToLower Then
                    Return TableItemAlias
                End If
            Next
            ' Nothing is returned when neither a name nor an alias matches.
            Return Nothing
        End Get

    End Property

    ''' <summary>
    '''   Returns the first <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance with the specified name and alias.
    ''' </summary>
    ''' <param name="TableName">
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance name.
    ''' </param>
    ''' <param name="TableAlias">
    '''   <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance alias.
    ''' </param>
    ''' <returns>
    '''   The first <see cref="CALNENIX.SqlObjects.ISelectTable"/> instance with the specified name and alias.
    ''' </returns>
    ''' <remarks>
    '''   If there are no instances with the specified name and alias in the container a <b>null</b> reference is returned.
    ''' </remarks>
    Public Default ReadOnly Property Item(ByVal TableName As String, ByVal TableAlias As String) As ISelectTable
        Get
            Dim TableItem As ISelectTable
            For Each TableItem In MyBase.List
                ' Name and alias must both match, each compared case-insensitively. The first such
                ' entry is returned, or Nothing if there is none.
                If TableItem.Name.ToString.ToLower = TableName.ToString.ToLower AndAlso TableItem.Alias.ToString.ToLower = TableAlias.ToString.ToLower Then
                    Return TableItem
                End If
            Next
            Return Nothing
        End Get
    End Property
End Class
End Namespace
