' A typed list of query requests for one batch, built on CollectionBase, that also stores two
' batch-wide settings: transaction mode and failure reaction. Each member forwards to the inner
' List, so Add appends and returns the new index, Insert shifts later items up, and duplicate
' requests are accepted, while CollectionBase's default validation rejects Nothing.
Imports System.ComponentModel

Namespace SqlObjects

    <Serializable()>
    Public Class QueryRequestCollection
        Inherits CollectionBase
        Implements IQueryRequestCollection

        ''' <summary>
        ''' Both settings start at their enum's zero value until assigned, and nothing in this class
        ''' reads them.
        ''' </summary>
        Private val_QueryBatchExecutionTransactionMode As QueryBatchExecutionTransactionMode
        Private val_QueryBatchExecutionFailureReaction As QueryBatchExecutionFailureReaction

        ''' <summary>
        ''' This is not the default property, so callers must write Item(i). An index outside 0 to
        ''' Count-1 raises IndexOutOfRangeException, whose message on an empty list reads "between 0
        ''' and -1".
        ''' </summary>
        Public ReadOnly Property Item(Index As Integer) As IQueryRequest
            Get
                If Index >= 0 AndAlso Index <= List.Count - 1 Then
                    Return CType(List.Item(Index), IQueryRequest)
                Else
                    Throw New IndexOutOfRangeException("Index Value must be between 0 and " & (List.Count - 1).ToString)
                End If
            End Get
        End Property

        Public Property QueryBatchExecutionTransactionMode As QueryBatchExecutionTransactionMode
            Get
                Return val_QueryBatchExecutionTransactionMode
            End Get
            Set(value As QueryBatchExecutionTransactionMode)
                val_QueryBatchExecutionTransactionMode = value
            End Set
        End Property

        Public Property QueryBatchExecutionFailureReaction As QueryBatchExecutionFailureReaction
            Get
                Return val_QueryBatchExecutionFailureReaction
            End Get
            Set(value As QueryBatchExecutionFailureReaction)
                val_QueryBatchExecutionFailureReaction = value
            End Set
        End Property

        Public Function Add(value As IQueryRequest) As Integer _
            Implements IQueryRequestCollection.Add
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' Contains, IndexOf and Remove match by Equals, which means by reference unless the
        ''' request type overrides it; IndexOf returns -1 when the request is absent.
        ''' </summary>
        Public Function Contains(value As IQueryRequest) As Boolean _
            Implements IQueryRequestCollection.Contains
            Return List.Contains(value)
        End Function

        Public Function IndexOf(value As IQueryRequest) As Integer _
            Implements IQueryRequestCollection.IndexOf
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(index As Integer, value As IQueryRequest) _
            Implements IQueryRequestCollection.Insert
            List.Insert(index, value)
        End Sub

        Public Sub Remove(value As IQueryRequest) _
            Implements IQueryRequestCollection.Remove
            List.Remove(value)
        End Sub

    End Class

End Namespace
