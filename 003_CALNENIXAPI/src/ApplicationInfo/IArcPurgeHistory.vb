' Declares one ArcPurge history entry: an application name, a run date, and a run mode held both
' as an ICode and as a String. It also carries read-only audit fields and a concurrency id, which
' callers cannot assign through this interface.
Option Explicit On
Option Strict On

Namespace ApplicationInfo

	''' <summary>
	''' Interface definition For ArcPurgeHistory
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	Created
	''' </history>
    Public Interface IArcPurgeHistory
        Inherits CALNENIX.API.Core.IBusinessObject

        Property ApplicationName() As String
        Property RunDate() As Date
        Property ArchiveRunmodeCode() As CALNENIX.API.Core.ICode
        Property ArchiveRunmodeCodeString() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

	End Interface

End Namespace
