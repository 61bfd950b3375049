Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports System.Collections
Imports System.Data

Namespace SqlObjects
''' <summary>
'''   A container class, storing instances of <see cref="CALNENIX.SqlObjects.IParameterItem"/>
'''   implementor.
''' </summary>
<Serializable()>
Public Class ParameterItems
	Inherits CollectionBase
	Implements IParameterItems

	''' <summary>
	'''   Adds a new instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/> to the container.
	''' </summary>
	''' <param name="TableName">
	'''   Name of the table, which column is to be filtered.
	''' </param>
	''' <param name="ColumnName">
	'''   Name of the column to be filtered.
	''' </param>
	''' <param name="ParameterName">
	'''   Parameter name for SQL-Statements (both name and value will be used).
	''' </param>
	''' <returns>
	'''   Index of the added parameter.
	''' </returns>
	Public Function Add(ByVal TableName As String, ByVal ColumnName As String, ByVal ParameterName As String) As Integer Implements IParameterItems.Add
		Dim tmpParameterItem As IParameterItem = New ParameterItem(TableName, ColumnName, ParameterName)
		With tmpParameterItem
			' The overloads without a direction argument always force Input. The overloads that
			' take a direction pass the caller's value through unchanged.
			.ParameterDirection = ParameterDirection.Input
		End With
		Return Add(tmpParameterItem)
	End Function

	''' <summary>
	'''   Adds a new instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/> to the container.
	''' </summary>
	''' <param name="TableName">
	'''   Name of the table, which column is to be filtered.
	''' </param>
	''' <param name="ColumnName">
	'''   Name of the column to be filtered.
	''' </param>
	''' <param name="ParameterName">
	'''   Parameter name for SQL-Statements (both name and value will be used).
	''' </param>
	''' <param name="Value">
	'''   Value of the parameter.
	''' </param>
	Public Function Add(ByVal TableName As String, ByVal ColumnName As String, ByVal ParameterName As String, ByVal Value As Object) As Integer Implements IParameterItems.Add
		Dim tmpParameterItem As IParameterItem = New ParameterItem(TableName, ColumnName, ParameterName, Value)
		With tmpParameterItem
			.ParameterDirection = ParameterDirection.Input
		End With
		Return Add(tmpParameterItem)
	End Function

	''' <summary>
	'''   Adds an object that implements the <see cref="CALNENIX.SqlObjects.IParameterItem"/>
	'''   interface to the container.
	''' </summary>
	''' <param name="Item">
	'''   Instance of the <see cref="CALNENIX.SqlObjects.IParameterItem"/> to be added to the
	'''   container.
	''' </param>
	''' <returns>
	'''   The index of the <see cref="CALNENIX.SqlObjects.IParameterItem"/> in the underlying collection.
	''' </returns>
	''' <remarks>
	'''   If the object that is being added is already present in the container, then the method
	'''   replaces it with the specified instance.
	''' </remarks>
	Public Function Add(ByVal Item As IParameterItem) As Integer Implements IParameterItems.Add
		Dim Index As Integer
		' Equality is decided by the item's Equals. An equal item already present is replaced in
		' place, so it keeps its position and its index is returned.
		Index = List.IndexOf(Item)
		If Index < 0 Then
			Index = List.Add(Item)
		Else
			' Replacing rather than skipping means the later instance, along with its value, wins.
			List.Item(Index) = Item
		End If
		Return Index
	End Function

	''' <summary>
	'''   Adds a new instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/> to the container.
	''' </summary>
	''' <param name="TableName">
	'''   Name of the table, which column is to be filtered.
	''' </param>
	''' <param name="ColumnName">
	'''   Name of the column to be filtered.
	''' </param>
	''' <param name="ParameterName">
	'''   Parameter name for SQL-Statements (both name and value will be used).
	''' </param>
	''' <param name="Value">
	'''   Value of the parameter.
	''' </param>
	''' <param name="QueryParameterDirection">
	'''   Parameter specifying the direction of the sql query parameter to be created at the database server.
	''' </param>
	''' <returns>
	'''   Index of the new item.
	''' </returns>
	''' <remarks>
	'''   In all cases <paramref name="QueryParameterDirection"/> should be set to <b>Input</b>.
	''' </remarks>
	Public Function Add(ByVal TableName As String, ByVal ColumnName As String, ByVal ParameterName As String, ByVal Value As Object, ByVal QueryParameterDirection As ParameterDirection) As Integer Implements IParameterItems.Add
		Dim tmpParameterItem As IParameterItem = New ParameterItem(TableName, ColumnName, ParameterName, Value, QueryParameterDirection)
		' Unlike the shorter overloads, the direction is not forced to Input here.
		Return Add(tmpParameterItem)
	End Function

	''' <summary>
	'''   Adds a new instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/> to the container.
	''' </summary>
	''' <param name="TableName">
	'''   Name of the table, which column is to be filtered.
	''' </param>
	''' <param name="ColumnName">
	'''   Name of the column to be filtered.
	''' </param>
	''' <param name="ParameterName">
	'''   Parameter name for SQL-Statements (both name and value will be used).
	''' </param>
	''' <param name="Value">
	'''   Value of the parameter.
	''' </param>
	''' <param name="QueryParameterDirection">
	'''   Parameter specifying the direction of the sql query parameter to be created at the database server.
	''' </param>
	''' <param name="QueryOperator">
	'''   Parameter specifying the query operator of the parameter.
	''' </param>
	''' <returns>
	'''   Index of the new item.
	''' </returns>
	''' <remarks>
	'''   In all cases <paramref name="QueryParameterDirection"/> should be set to <b>Input</b>.
	''' </remarks>
	Public Function Add(ByVal TableName As String, ByVal ColumnName As String, ByVal ParameterName As String, ByVal Value As Object, ByVal QueryParameterDirection As ParameterDirection, ByVal QueryOperator As QueryOperatorType) As Integer Implements IParameterItems.Add
		Dim tmpParameterItem As IParameterItem = New ParameterItem(TableName, ColumnName, ParameterName, Value, QueryParameterDirection, QueryOperator)
		Return Add(tmpParameterItem)
	End Function

	''' <summary>
	'''   Removes an instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/> from the container
	'''   that has the given parameter name.
	''' </summary>
	''' <param name="ParameterName">
	'''   The name that is used in the <b>SelectTables</b>' <b>Where</b> clause.
	''' </param>
	Public Overloads Sub Remove(ByVal ParameterName As String) Implements IParameterItems.Remove
		' The temporary item only carries the parameter name. Table and column are empty because
		' Remove compares names alone.
		Remove(New ParameterItem(String.Empty, String.Empty, ParameterName))
	End Sub

	''' <summary>
	'''   Removes the instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/> from the container.
	''' </summary>
	''' <param name="Item">
	'''   <see cref="CALNENIX.SqlObjects.ParameterItem"/> instance to remove.
	''' </param>
	Public Overloads Sub Remove(ByVal Item As IParameterItem) Implements IParameterItems.Remove
		Dim LLoop As Integer
		' The loop bound is evaluated once, so Exit For after RemoveAt is required. Continuing
		' would index past the shrunken list and throw.
		For LLoop = 0 To Count - 1
			' Unlike the string indexer, this compares names exactly. It adds no "@" prefix and
			' does not fold case, so Remove("id") does not remove "@id".
			If Me(LLoop).ParameterName = Item.ParameterName Then
				RemoveAt(LLoop)
				Exit For
			End If
		Next
	End Sub

    ''' <summary>
    '''   Gets an instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/> at the specified
    '''   index.
    ''' </summary>
    ''' <param name="Index">
    '''   Index of the <see cref="CALNENIX.SqlObjects.ParameterItem"/> to retrieve.
    ''' </param>
    ''' <value>
    '''   An instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/>.
    ''' </value>
    ''' <remarks>
    '''   An exception is thrown if the specified <paramref name="Index"/> is out of container 
    '''   bounds.
    ''' </remarks>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As IParameterItem Implements IParameterItems.Item
        Get
            ' An out-of-range index throws IndexOutOfRangeException. With Count 0 the message
            ' reads "between 0 and -1".
            If Index >= 0 AndAlso Index <= List.Count - 1 Then
                Return CType(List.Item(Index), IParameterItem)
            Else
                Throw New IndexOutOfRangeException("Index Value must be between 0 and " & (List.Count - 1).ToString())
            End If
        End Get
    End Property

    ''' <summary>
    '''   Gets an instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/> with the specified
    '''   parameter name.
    ''' </summary>
    ''' <param name="ParameterName">
    '''   Name of the parameter, which instance to retrieve.
    ''' </param>
    ''' <value>
    '''   An instance of <see cref="CALNENIX.SqlObjects.ParameterItem"/>.
    ''' </value>
    ''' <remarks>
    '''   If the specified <paramref name="ParameterName"/> doesn't start with "@," it is assumed
    '''   that the parameter wasn't prefixed with "@" during the item addition and will be
    '''   searched accordingly.
    ''' </remarks>
    Default Public ReadOnly Property Item(ByVal ParameterName As String) As IParameterItem
        Get
            Dim PItem As IParameterItem
            For Each PItem In MyBase.List
                ' The lookup is normalised to an "@" prefix and compared case-insensitively, so
                ' both Item("id") and Item("@ID") find a stored "@Id". A name stored without "@"
                ' can never be found by this lookup. A stored item whose ParameterName is Nothing
                ' throws NullReferenceException.
                If ParameterName.StartsWith("@") Then
                    If PItem.ParameterName.ToString.ToLower = ParameterName.ToString.ToLower Then
                        Return PItem
                    End If
                Else
                    If PItem.ParameterName.ToString.ToLower = "@" + ParameterName.ToString.ToLower Then
                        Return PItem
                    End If
                End If
            Next
            ' Nothing is returned when no name matches.
            Return Nothing
        End Get
    End Property
End Class
End Namespace
