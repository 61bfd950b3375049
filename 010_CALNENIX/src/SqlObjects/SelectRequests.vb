Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Collections


Namespace SqlObjects
''' <summary>
'''   Container for <see cref="CALNENIX.SqlObjects.ISelectRequest"/> implementors.
''' </summary>
<Serializable()>
Public Class SelectRequests
	Inherits CollectionBase
	Implements ISelectRequests

    ''' <summary>
    '''   Adds the specified <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance.
    ''' </summary>
    ''' <param name="Item">
    '''   <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance to add.
    ''' </param>
    ''' <returns>
    '''   Index of the specified <paramref name="Item"/> in the current <see cref="CALNENIX.SqlObjects.SelectRequests"/> instance container.
    ''' </returns>
    Public Overloads Function Add(ByVal Item As ISelectRequest) As Integer Implements ISelectRequests.Add
        ' There is no duplicate check. Adding the same request twice stores it twice and returns
        ' the new index each time.
        Return List.Add(Item)
    End Function

	''' <summary>
	'''   Gets the <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance at the specified index.
	''' </summary>
	''' <param name="Index">
	'''   Index of the <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance to return.
	''' </param>
	''' <returns>
    '''   <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance at the specified <paramref name="Index"/>.
	''' </returns>
    ''' <remarks>
    '''   An exception is thrown if the specified <paramref name="Index"/> is out of <see cref="CALNENIX.SqlObjects.SelectRequests"/> container bounds.
    ''' </remarks>
	Default Public ReadOnly Property Item(ByVal Index As Integer) As ISelectRequest
		Get
			' An out-of-range index throws IndexOutOfRangeException. With Count 0 the message
			' reads "between 0 and -1".
			If Index >= 0 AndAlso Index <= List.Count - 1 Then
				Return CType(List.Item(Index), ISelectRequest)
			Else
				Throw New IndexOutOfRangeException("Index Value must be between 0 and " & (List.Count - 1).ToString())
			End If
		End Get
	End Property

	''' <summary>
    '''   Returns the first <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance in the container with the specified name, compared case-insensitively.
	''' </summary>
    ''' <param name="RequestName">
    '''   <see cref="CALNENIX.SqlObjects.ISelectRequest"/>.Name of the instance to return.
    ''' </param>
    ''' <returns>
    '''   <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance with the specified name.
    ''' </returns>
    ''' <remarks>
    '''   If no member of the <see cref="CALNENIX.SqlObjects.SelectRequests"/> container has the specified name then a <b>null</b> reference is returned.
    ''' </remarks>
	Default Public ReadOnly Property Item(ByVal RequestName As String) As ISelectRequest
		Get
            Dim RequestItem As ISelectRequest
			For Each RequestItem In MyBase.List
				' The comparison is case-insensitive and the first match wins. A stored request
				' whose Name is Nothing throws NullReferenceException.
				If RequestItem.Name.ToLower = RequestName.ToLower Then
					Return RequestItem
				End If
			Next
			Return Nothing
		End Get
	End Property

    ''' <summary>
    '''   Removes <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance with the specified name.
    ''' </summary>
    ''' <param name="RequestName">
    '''   <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance name.
    ''' </param>
    Public Overloads Sub Remove(ByVal RequestName As String) Implements ISelectRequests.Remove
        ' The temporary request only carries the name into Remove1, which compares names alone.
        Remove1(New SelectRequest(RequestName))
    End Sub

    ''' <summary>
    '''   Removes the specified <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance from the collection.
    ''' </summary>
    ''' <param name="Item">
    '''   <see cref="CALNENIX.SqlObjects.ISelectRequest"/> instance to remove.
    ''' </param>
    Public Overloads Sub Remove1(ByVal Item As ISelectRequest) Implements ISelectRequests.Remove
        ' Remove1 is this class's name for ISelectRequests.Remove. Callers holding the interface
        ' call it as Remove.
        Dim IRLoop As Integer
        For IRLoop = 0 To Count - 1
            ' This compares exactly, unlike the case-insensitive indexer. Since Add allows
            ' duplicates, only the first of several equally named requests is removed. Exit For is
            ' required because the loop bound is stale after RemoveAt.
            If Me(IRLoop).Name = Item.Name Then
                RemoveAt(IRLoop)
                Exit For
            End If
        Next
    End Sub

End Class
End Namespace
