Option Strict On
Option Explicit On

Imports System.Collections
Imports Microsoft.VisualBasic

Namespace SqlObjects
''' <summary>
''' Container class for <see cref="CALNENIX.SqlObjects.IRequestParameter"/> instances.
''' </summary>
<Serializable()>
Public Class RequestParameters
	Inherits CollectionBase
	Implements IRequestParameters

    ''' <summary>
    ''' Adds an instance of <see cref="CALNENIX.SqlObjects.IRequestParameter"/> to the container.
    ''' </summary>
    ''' <param name="Item">
    '''   <see cref="CALNENIX.SqlObjects.IRequestParameter"/> instance to add.
    ''' </param>
    ''' <returns>
    '''   Index of the added <see cref="CALNENIX.SqlObjects.IRequestParameter"/> instance.
    ''' </returns>
    ''' <remarks>
    '''   If the <see cref="CALNENIX.SqlObjects.IRequestParameter"/> object that is being added is 
    '''   already present in the container, then the method replaces it with the specified instance.
    ''' </remarks>
    Public Overloads Function Add(ByVal Item As IRequestParameter) As Integer Implements IRequestParameters.Add
        Dim Index As Integer
        ' Equality is decided by the item's Equals. An equal item already present is replaced in
        ' place, and its original index is returned.
        Index = List.IndexOf(Item)
        If Index < 0 Then
            Index = List.Add(Item)
        Else
            List.Item(Index) = Item
        End If
        Return Index
    End Function
	''' <summary>
	'''   Adds a new item to the container.
	''' </summary>
	''' <param name="ParameterName">
	'''   Name of the parameter.
	''' </param>
	''' <param name="Value">
	'''   Value of the parameter.
	''' </param>
	''' <returns>
	'''   Index of the added <see cref="CALNENIX.SqlObjects.IRequestParameter"/> instance.
	''' </returns>
	Public Overloads Function Add(ByVal ParameterName As String, ByVal Value As Object) As Integer Implements IRequestParameters.Add
		' This goes through Add(IRequestParameter), so the replace-if-present rule applies.
		Dim tmpParameterItem As New RequestParameter(ParameterName, Value)
        Return Add(tmpParameterItem)
    End Function
	''' <summary>
	'''   Gets an instance of <see cref="CALNENIX.SqlObjects.IRequestParameter"/> at the specified
	'''   index.
	''' </summary>
	''' <param name="Index">
	'''   Index of the <see cref="CALNENIX.SqlObjects.IRequestParameter"/> to retrieve.
	''' </param>
	''' <value>
	'''   An instance of <see cref="CALNENIX.SqlObjects.IRequestParameter"/>.
	''' </value>
	''' <remarks>
	'''   An exception is thrown if the specified <paramref name="Index"/> is out of container 
	'''   bounds.
	''' </remarks>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As IRequestParameter
		Get
			' An out-of-range index throws IndexOutOfRangeException. With Count 0 the message
			' reads "between 0 and -1".
			If Index >= 0 AndAlso Index <= MyBase.List.Count - 1 Then
                Return CType(List.Item(Index), IRequestParameter)
			Else
				Throw New IndexOutOfRangeException("Index Value must be between 0 and " & (MyBase.List.Count - 1).ToString())
			End If
		End Get
	End Property

	''' <summary>
    '''   Gets an instance of <see cref="CALNENIX.SqlObjects.IRequestParameter"/> with the specified
	'''   request parameter name.
	''' </summary>
	''' <param name="ParameterName">
	'''   Name of the request parameter, which instance to retrieve.
	''' </param>
	''' <value>
    '''   An instance of <see cref="CALNENIX.SqlObjects.IRequestParameter"/>.
	''' </value>
	Default Public ReadOnly Property Item(ByVal ParameterName As String) As IRequestParameter Implements IRequestParameters.Item
		Get
            Dim PItem As IRequestParameter
            Dim LookupName As String = New RequestParameter(ParameterName, String.Empty).ParameterName.ToString.ToLower
			For Each PItem In MyBase.List
				' The comparison is case-insensitive against the name as RequestParameter stores it,
				' and the first match wins. A Nothing name on an item throws NullReferenceException.
				If PItem.ParameterName.ToString.ToLower = LookupName Then
					Return PItem
				End If
			Next
			' Nothing is returned when no name matches.
			Return Nothing
		End Get
	End Property

    ''' <summary>
    '''   Removes an instance of <see cref="CALNENIX.SqlObjects.IRequestParameter"/> from the container
    '''   that has the given parameter name.
    ''' </summary>
    ''' <param name="ParameterName">
    '''   The name that is used in the <b>SelectTables</b>' <b>Where</b> clause.
    ''' </param>
    Public Overloads Sub Remove(ByVal ParameterName As String) Implements IRequestParameters.Remove
        ' The temporary parameter only carries the name into Remove1. Its value is never compared.
        Remove1(New RequestParameter(ParameterName, String.Empty))
    End Sub

    ''' <summary>
    '''   Removes the instance of <see cref="CALNENIX.SqlObjects.IRequestParameter"/> from the container.
    ''' </summary>
    ''' <param name="Item">
    '''   <see cref="CALNENIX.SqlObjects.IRequestParameter"/> instance to remove.
    ''' </param>
    Public Overloads Sub Remove1(ByVal Item As IRequestParameter) Implements IRequestParameters.Remove
        ' Remove1 is this class's name for IRequestParameters.Remove. Callers holding the
        ' interface call it as Remove.
        Dim LLoop As Integer
        For LLoop = 0 To Count - 1
            ' This compares exactly, unlike the case-insensitive indexer. Exit For is required
            ' because the loop bound is stale after RemoveAt.
            If Me(LLoop).ParameterName = Item.ParameterName Then
                RemoveAt(LLoop)
                Exit For
            End If
        Next
    End Sub

End Class
End Namespace
