' Declares the typed collection of IArcPurgeHistory items over IBusinessObjectCollection, with
' indexed access, creation, add, remove and a Fill keyed by application name, run date and run
' mode code.
Option Explicit On
Option Strict On

Namespace ApplicationInfo
	''' <summary>
	''' Business collection of IArcPurgeHistory objects
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' Created
	''' </history>
    Public Interface IArcPurgeHistories
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IArcPurgeHistory
        Function CreateNew() As IArcPurgeHistory
        Function AddNew() As IArcPurgeHistory
        Function Add(ByVal Item As IArcPurgeHistory) As Integer
        Sub Remove(ByVal Item As IArcPurgeHistory)
        ''' <summary>
        ''' ArchiveRunmodeCode is passed as a String here, while IArcPurgeHistory holds it as an
        ''' ICode with a String twin.
        ''' </summary>
        Sub Fill(ByVal ApplicationName As String, ByVal RunDate As Date, ByVal ArchiveRunmodeCode As String)

    End Interface

End Namespace
