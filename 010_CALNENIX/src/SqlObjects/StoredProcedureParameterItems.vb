Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports System.Collections

Namespace SqlObjects
''' <summary>
'''   Container for <see cref="CALNENIX.SqlObjects.StoredProcedureParameterItem"/> instances.
''' </summary>
<Serializable()>
Public Class StoredProcedureParameterItems
	Inherits CollectionBase
	Implements IStoredProcedureParameterItems

	''' <summary>
	'''   Gets an instance of <see cref="CALNENIX.SqlObjects.StoredProcedureParameterItem"/> at the specified
	'''   index.
	''' </summary>
	''' <param name="Index">
	'''   Index of the <see cref="CALNENIX.SqlObjects.StoredProcedureParameterItem"/> to retrieve.
	''' </param>
	''' <value>
	'''   An instance of <see cref="CALNENIX.SqlObjects.StoredProcedureParameterItem"/>.
	''' </value>
	''' <remarks>
	'''   An exception is thrown if the specified <paramref name="Index"/> is out of container 
	'''   bounds.
	''' </remarks>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As IStoredProcedureParameterItem Implements IStoredProcedureParameterItems.Item
		Get
			' Unlike the other containers, an out-of-range index throws ArgumentException naming
			' "Index", not IndexOutOfRangeException.
			If Index >= 0 AndAlso Index <= List.Count - 1 Then
				Return CType(List.Item(Index), IStoredProcedureParameterItem)
			Else
				Throw New ArgumentException(("Index must be greater than or equal to zero and less than or equal to " + (List.Count - 1).ToString()), "Index")
			End If
		End Get
	End Property

	''' <summary>
	'''   Adds a <see cref="CALNENIX.SqlObjects.IStoredProcedureParameterItem"/> to the container.
	''' </summary>
	''' <param name="Item">
	'''   <see cref="CALNENIX.SqlObjects.IStoredProcedureParameterItem"/> instance to add.
	''' </param>
	''' <returns>
	'''   Index of the added <see cref="CALNENIX.SqlObjects.IStoredProcedureParameterItem"/> instance.
	''' </returns>
	''' <remarks>
	'''   If the specified <paramref name="Item"/> already exists in the container, no additional
	'''   instances will be added.
	''' </remarks>
	Public Function Add(ByVal Item As IStoredProcedureParameterItem) As Integer Implements IStoredProcedureParameterItems.Add
		' Equality is decided by the item's Equals. An equal item already present is replaced by
		' the new instance at the same position, so the count does not grow.
		If Not List.Contains(Item) Then
			Return List.Add(Item)
		Else
			List.Item(List.IndexOf(Item)) = Item
			Return List.IndexOf(Item)
		End If
	End Function

	''' <summary>
	'''   Removes an instance of <see cref="CALNENIX.SqlObjects.IStoredProcedureParameterItem"/>
	'''   from the container.
	''' </summary>
	''' <param name="Item">
	'''   <see cref="CALNENIX.SqlObjects.IStoredProcedureParameterItem"/> instance to remove.
	''' </param>
	Public Overloads Sub Remove(ByVal Item As IStoredProcedureParameterItem) Implements IStoredProcedureParameterItems.Remove
		Dim LLoop As Integer
		For LLoop = 0 To Count - 1
			' This overload compares names exactly. Exit For is required because the loop bound is
			' stale after RemoveAt.
			If Me.Item(LLoop).ParameterName = Item.ParameterName Then
				RemoveAt(LLoop)
				Exit For
			End If
		Next
	End Sub

	''' <summary>
	'''   Removes an instance of <see cref="CALNENIX.SqlObjects.IStoredProcedureParameterItem"/>
	'''   from the container.
	''' </summary>
	''' <param name="ParameterName">
	'''   Parameter name of the <see cref="CALNENIX.SqlObjects.IStoredProcedureParameterItem"/>
	'''   instance to remove.
	''' </param>
	Public Overloads Sub Remove(ByVal ParameterName As String) Implements IStoredProcedureParameterItems.Remove
		Dim Item As IStoredProcedureParameterItem
		' Removing from a list during For Each invalidates the enumerator. The Exit For directly
		' after the removal keeps the loop from advancing on it.
		For Each Item In List
			' This overload ignores case, unlike Remove(Item), which compares names exactly. Only
			' the first match is removed.
			If String.Compare(Item.ParameterName, ParameterName, True) = 0 Then
				List.Remove(Item)
				Exit For
			End If
		Next
	End Sub
End Class
End Namespace
