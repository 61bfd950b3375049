' Declares one ArcPurge sequence entry that links an application name to a table name, a related
' key column and a Long sequence number. It also carries read-only audit fields and a concurrency
' id.
Option Explicit On
Option Strict On

Namespace ApplicationInfo

	''' <summary>
	''' Interface definition For ArcPurgeSequence
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	Created
	''' </history>
    Public Interface IArcPurgeSequence
        Inherits CALNENIX.API.Core.IBusinessObject

        Property ApplicationName() As String
        Property TableName() As String
        Property RelatedKeyColumn() As String
        ''' <summary>
        ''' TableSeqNumber is a Long, unlike the String-valued names beside it.
        ''' </summary>
        Property TableSeqNumber() As Long
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

	End Interface

End Namespace
