Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports System.Collections

Namespace SqlObjects
''' <summary>
'''   Container for <see cref="CALNENIX.SqlObjects.ITableJoin"/> implementors.
''' </summary>
<Serializable()>
Public Class TableJoins
	Inherits CollectionBase
	Implements ITableJoins

	Public Sub New()
		MyBase.New()
	End Sub
	''' <summary>
	''' Each of these constructors produces a collection that already holds exactly one join.
	''' </summary>
	Public Sub New(ByVal JoinName As String, ByVal Table1 As ITable, ByVal Table2 As ITable)
		MyBase.New()
		Dim tJoin As ITableJoin = New TableJoin(JoinName, Table1, Table2)
		Me.Add(tJoin)
	End Sub
	Public Sub New(ByVal JoinName As String, ByVal Table1TableName As String, ByVal Table2TableName As String)
		MyBase.New()
		Dim tJoin As ITableJoin = New TableJoin(JoinName, Table1TableName, Table2TableName)
		Me.Add(tJoin)
	End Sub
	Public Sub New(ByVal JoinName As String, _
					ByVal Table1TableName As String, _
					ByVal Table1TableAlias As String, _
					ByVal Table2TableName As String, _
					ByVal Table2TableAlias As String)
		MyBase.New()
		Dim tJoin As ITableJoin = New TableJoin(JoinName, Table1TableName, Table1TableAlias, Table2TableName, Table2TableAlias)
		Me.Add(tJoin)
	End Sub

	''' <summary>
	'''   Adds the specified <see cref="CALNENIX.SqlObjects.ITableJoin"/> instance.
	''' </summary>
	''' <param name="Item">
	'''   <see cref="CALNENIX.SqlObjects.ITableJoin"/> instance to add.
	''' </param>
	''' <returns>
	'''   Index of the specified <paramref name="Item"/> in the current <see cref="CALNENIX.SqlObjects.TableJoins"/> instance container.
	''' </returns>
	''' <remarks>
	'''   If the specified <paramref name="Item"/> is already contained in the container then no additional instances will be added.
	''' </remarks>
	Public Function Add(ByVal Item As ITableJoin) As Integer Implements ITableJoins.Add
		' Duplicates are detected through the item's Equals. A duplicate adds nothing and returns
		' the index of the entry already stored.
		If Not(MyBase.List.Contains(Item)) Then
			Return MyBase.List.Add(Item)
		Else
			Return MyBase.List.IndexOf(Item)
		End If
	End Function

	''' <summary>
	''' This goes through Add(ITableJoin), so the same duplicate check applies.
	''' </summary>
	Public Function Add(ByVal JoinName As String, ByVal Table1TableName As String, ByVal Table2TableName As String) As Integer Implements ITableJoins.Add
		Return Me.Add(New TableJoin(JoinName, Table1TableName, Table2TableName))
	End Function

	Public Function Add(ByVal JoinName As String, ByVal Table1TableName As String, ByVal Table1TableAlias As String, ByVal Table2TableName As String, ByVal Table2TableAlias As String) As Integer Implements ITableJoins.Add
		Return Me.Add(New TableJoin(JoinName, Table1TableName, Table1TableAlias, Table2TableName, Table2TableAlias))
	End Function

	''' <summary>
	'''   Removes the specified <see cref="CALNENIX.SqlObjects.ITableJoin"/> instance from the collection
	''' </summary>
	''' <param name="Item">
	'''   <see cref="CALNENIX.SqlObjects.ITableJoin"/> instance to remove.
	''' </param>
	Public Overloads Sub Remove(ByVal Item As ITableJoin) Implements ITableJoins.Remove
		' Matching is on JoinName, and only the first match is removed. A name with no match leaves
		' the collection unchanged.
		For i As Integer = 0 To Me.Count - 1
			If Me.Item(i).JoinName = Item.JoinName Then
				Me.RemoveAt(i)
				' Exit For is required here. The loop bound was fixed at the old Count, so
				' continuing after RemoveAt would index past the end and throw.
				Exit For
			End If
		Next
	End Sub

	''' <summary>
	'''   Removes an instance of table join from the container, having the specified join name.
	''' </summary>
	''' <param name="JoinName">
	'''   Name of the table join.
	''' </param>
	Public Overloads Sub Remove(ByVal JoinName As String) Implements ITableJoins.Remove
		' The temporary join only carries the name into Remove. Its table names are empty because
		' Remove compares nothing else.
		Me.Remove(New TableJoin(JoinName, String.Empty, String.Empty))
	End Sub

	''' <summary>
	'''   Gets the <see cref="CALNENIX.SqlObjects.ITableJoin"/> instance at the specified index.
	''' </summary>
	''' <param name="Index">
	'''   Index of the <see cref="CALNENIX.SqlObjects.ITableJoin"/> instance to return.
	''' </param>
	''' <returns>
	'''   <see cref="CALNENIX.SqlObjects.ITableJoin"/> instance at the specified <paramref name="Index"/>.
	''' </returns>
	''' <remarks>
	'''   An exception is thrown if the specified <paramref name="Index"/> is out of <see cref="CALNENIX.SqlObjects.TableJoins"/> container bounds.
	''' </remarks>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As ITableJoin Implements ITableJoins.Item
		Get
			' An out-of-range index throws IndexOutOfRangeException. With Count 0 the message
			' reads "between 0 and -1".
			If Index >= 0 AndAlso Index <= MyBase.List.Count - 1 Then
				Return CType(MyBase.List.Item(Index), ITableJoin)
			Else
				Throw New IndexOutOfRangeException("Index must be a value between 0 and " & (MyBase.List.Count - 1).ToString())
			End If
		End Get
	End Property

	''' <summary>
	'''   Returns the first <see cref="CALNENIX.SqlObjects.ITableJoin"/> instance in the container with the specified join name.
	''' </summary>
	''' <param name="JoinName">
	'''   <see cref="CALNENIX.SqlObjects.ITableJoin"/>.JoinName of the instance to return.
	''' </param>
	''' <returns>
	'''   <see cref="CALNENIX.SqlObjects.ITableJoin"/> instance with the specified join name.
	''' </returns>
	''' <remarks>
	'''   If no member of the <see cref="CALNENIX.SqlObjects.TableJoins"/> container has the specified join name then a <b>null</b> reference is returned.
	''' </remarks>
	Default Public ReadOnly Property Item(ByVal JoinName As String) As ITableJoin
		Get
			Dim TableJoinItem As ITableJoin
			For Each TableJoinItem In MyBase.List
				' String.Equals is an ordinal, case-sensitive comparison and the first match wins.
				' A stored join whose JoinName is Nothing throws NullReferenceException here.
				If (TableJoinItem.JoinName.Equals(JoinName)) Then
					Return TableJoinItem
				End If
			Next
			Return Nothing
		End Get
	End Property

End Class
End Namespace
