' Declares an ArcPurge application record with a name, description, audit fields and concurrency
' id. It has two read-only child collections: its purge sequences and its purge histories.
Option Explicit On
Option Strict On

Namespace ApplicationInfo

	''' <summary>
	''' Interface definition For ArcPurgeApplication
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	Created
	''' </history>
    Public Interface IArcPurgeApplication
        Inherits CALNENIX.API.Core.IBusinessObject

        Property ApplicationName() As String
        Property ApplicationDescription() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Child Objects
        ReadOnly Property PurgeSequences() As IArcPurgeSequences
        ''' <summary>
        ''' Both child collections are read-only properties, so callers obtain them here but cannot
        ''' replace them.
        ''' </summary>
        ReadOnly Property PurgeHistories() As IArcPurgeHistories

    End Interface

End Namespace
