Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.Serialization

Namespace Server.DataAccess.SQLObjects
''' <summary>
'''   An exception that is thrown when the isolation level of a transaction is insufficient for
'''   a <see cref="CALNENIX.SqlObjects.IQueryRequest"/> to be executed.
''' </summary>
''' <remarks>
'''   The <paramref name="currentlySetIsolationLevel"/> and <paramref name="requiredIsolationLevel"/>
'''   parameter values must be correct values from the SqlGetDataCommand's permissible TransactionIsolationLevel
'''   property value set. Othewise the output message might be irrelevant.
''' </remarks>
<Serializable()>
Public Class InsufficientIsolationLevelException
	Inherits ApplicationException

	''' <summary>
	'''   Instantiates a new instance of <see cref="CALNENIX.Server.DataAccess.SQLObjects.InsufficientIsolationLevelException"/> class.
	''' </summary>
	''' <param name="currentlySetIsolationLevel">
	'''   Isolation level of the ongoing transaction.
	''' </param>
	''' <param name="requiredIsolactionLevel">
	'''   Required isolation level for execution of a <see cref="CALNENIX.SqlObjects.IQueryRequest"/>.
	''' </param>
	Public Sub New(ByVal currentlySetIsolationLevel As String, ByVal requiredIsolactionLevel As String)
		' Both levels are inserted verbatim, and Nothing appears as empty text. Any string is
		' accepted, so unrecognised level names reach the message unchecked.
		MyBase.New("The operation cannot be performed due to the insufficient transaction isolation level. The currently set isolation level: " + currentlySetIsolationLevel & ". Required isolation level: " & requiredIsolactionLevel & ".")
	End Sub

	''' <summary>
	''' Deserialization constructor. The class adds no fields, so restoring the base exception state
	''' is enough when it crosses a serialization boundary.
	''' </summary>
	Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
		MyBase.New(info, context)
	End Sub
End Class
End Namespace
