Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic

Namespace SqlObjects
''' <summary>
'''   Container for <see cref="CALNENIX.SqlObjects.ITable"/> implementors.
''' </summary>
<Serializable()>
Public Class Tables
	Inherits BaseCollection
	Implements ITables

	''' <summary>
	'''   Adds an instance of <see cref="CALNENIX.SqlObjects.Table"/> class to the container.
	''' </summary>
	''' <param name="Name">
	'''   Name of table to add.
	''' </param>
	''' <returns>
	'''   Index of the added database table.
	''' </returns>
	Public Function Add(ByVal Name As String) As Integer Implements ITables.Add
		' The name doubles as the alias, so Add("X") stores name X with alias X. That is the
		' pairing that Remove(Name) matches.
		Return Add(Name, Name)
	End Function

	''' <summary>
	'''   Adds an instance of <see cref="CALNENIX.SqlObjects.Table"/> class to the container.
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
	Public Function Add(ByVal Name As String, ByVal [Alias] As String) As Integer Implements SqlObjects.ITables.Add
		Return Add(New Table(Name, [Alias]))
	End Function

	''' <summary>
	'''   Adds the specified <see cref="CALNENIX.SqlObjects.ITable"/> instance.
	''' </summary>
	''' <param name="Item">
	'''   <see cref="CALNENIX.SqlObjects.ITable"/> instance to add.
	''' </param>
	''' <returns>
	'''   Index of the specified <paramref name="Item"/> in the current <see cref="CALNENIX.SqlObjects.Tables"/> instance container.
	''' </returns>
	''' <remarks>
	'''   If the specified <paramref name="Item"/> is already contained in the container then no additional instances will be added.
	''' </remarks>
	Public Function Add(ByVal Item As ITable) As Integer Implements ITables.Add
		' Duplicates are detected through the item's Equals. A duplicate adds nothing and returns
		' its existing index.
		If Not List.Contains(Item) Then
			Return List.Add(Item)
		Else
			Return List.IndexOf(Item)
		End If
	End Function

	''' <summary>
	'''   <see cref="CALNENIX.SqlObjects.ITable"/> instances with the specified name will be removed from the container.
	''' </summary>
	''' <param name="Name">
	'''   <see cref="CALNENIX.SqlObjects.ITable"/> instance name.
	''' </param>
	Public Sub Remove(ByVal Name As String) Implements ITables.Remove
		' This matches only an entry whose alias equals its name. A table added with a different
		' alias stays in the collection.
		Remove(Name, Name)
	End Sub
	''' <summary>
	'''   Removes <see cref="CALNENIX.SqlObjects.ITable"/> instance with the specified name and alias.
	''' </summary>
	''' <param name="TableName">
	'''   <see cref="CALNENIX.SqlObjects.ITable"/> instance name.
	''' </param>
	''' <param name="Alias">
	'''   <see cref="CALNENIX.SqlObjects.ITable"/> instance alias.
	''' </param>
	''' <remarks>
	'''   Only the first instance with the specified name and alias will be removed from the container.
	''' </remarks>
	Public Sub Remove(ByVal TableName As String, ByVal [Alias] As String) Implements ITables.Remove
		For i As Integer = 0 To Count - 1
			' Both name and alias must match, and only the first match is removed.
			If Me(i).Name = TableName AndAlso Me(i).Alias = [Alias] Then
				RemoveAt(i)
				' Exit For is required because the loop bound is stale after RemoveAt, and further
				' indexing would throw.
				Exit For
			End If
		Next
	End Sub
	''' <summary>
	'''   Removes the specified <see cref="CALNENIX.SqlObjects.ITable"/> instance from the collection.
	''' </summary>
	''' <param name="Item">
	'''   <see cref="CALNENIX.SqlObjects.ITable"/> instance to remove.
	''' </param>
	Public Sub Remove(ByVal Item As ITable) Implements ITables.Remove
		' CollectionBase.List.Remove throws ArgumentException for an item it does not hold. The
		' Contains check makes removing an absent item do nothing.
		If List.Contains(Item) Then
			List.Remove(Item)
		End If
	End Sub

	''' <summary>
	'''   Gets the <see cref="CALNENIX.SqlObjects.ITable"/> instance at the specified index.
	''' </summary>
	''' <param name="Index">
	'''   Index of the <see cref="CALNENIX.SqlObjects.ITable"/> instance to return.
	''' </param>
	''' <returns>
	'''   <see cref="CALNENIX.SqlObjects.ITable"/> instance at the specified <paramref name="Index"/>.
	''' </returns>
	''' <remarks>
	'''   An exception is thrown if the specified <paramref name="Index"/> is out of <see cref="CALNENIX.SqlObjects.Tables"/> container bounds.
	''' </remarks>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As ITable
		Get
			' An out-of-range index throws IndexOutOfRangeException. With Count 0 the message
			' reads "between 0 and -1".
			If Index >= 0 AndAlso Index <= List.Count - 1 Then
				Return CType(List.Item(Index), ITable)
			Else
				Throw New IndexOutOfRangeException("Index must be a value between 0 and " & (List.Count - 1).ToString())
			End If
		End Get
	End Property
End Class
End Namespace
