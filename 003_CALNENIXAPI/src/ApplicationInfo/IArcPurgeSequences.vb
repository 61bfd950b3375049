' Declares the typed collection of IArcPurgeSequence items over IBusinessObjectCollection, with
' indexed access, creation, add, remove and a Fill keyed by application name, table name and
' related key column.
Option Explicit On
Option Strict On

Namespace ApplicationInfo
	''' <summary>
	''' Business collection of IArcPurgeSequence objects
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' Created
	''' </history>
    Public Interface IArcPurgeSequences
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IArcPurgeSequence
        Function CreateNew() As IArcPurgeSequence
        Function AddNew() As IArcPurgeSequence
        Function Add(ByVal Item As IArcPurgeSequence) As Integer
        Sub Remove(ByVal Item As IArcPurgeSequence)
        ''' <summary>
        ''' Fill takes the three String keys but not TableSeqNumber.
        ''' </summary>
        Sub Fill(ByVal ApplicationName As String, ByVal TableName As String, ByVal RelatedKeyColumn As String)

    End Interface

End Namespace
