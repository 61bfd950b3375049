' Process-wide cache that maps table names to DataSets through shared members, with a single lock
' guarding every read and write.
Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic

Namespace SqlObjects
' DataSet Metadata Container
''' <exclude/>
Public NotInheritable Class DataSetMetadataContainer
	''' <summary>
	''' Private constructor blocks instantiation, so only the shared members are used.
	''' </summary>
	Private Sub New()

	End Sub

	''' <summary>
	''' Container for datasets containing only definitions of tables.
	''' </summary>
	Private Shared val_DataSetMetadataContainer As IDictionary(Of String, DataSet) = New Dictionary(Of String, DataSet)()
	Private Shared val_DataSetMetadataContainerLock As Object = New Object()
	Public Shared Function GetMetadata(tableName As String) As DataSet
		SyncLock val_DataSetMetadataContainerLock
			' An unknown table name yields Nothing rather than an exception.
			If Not val_DataSetMetadataContainer.ContainsKey(tableName) Then
				Return Nothing
			Else
				Return val_DataSetMetadataContainer(tableName)
			End If
		End SyncLock
	End Function
	Public Shared Sub SetMetadata(tableName As String, metadata As DataSet)
		SyncLock val_DataSetMetadataContainerLock
			' Indexer assignment adds a new entry or replaces the existing one for that name.
			val_DataSetMetadataContainer(tableName) = metadata
		End SyncLock
	End Sub
End Class
End Namespace
