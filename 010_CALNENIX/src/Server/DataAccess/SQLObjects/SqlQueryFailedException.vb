Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.Serialization
Imports CALNENIX.SqlObjects

Namespace Server.DataAccess.SQLObjects
''' <summary>
'''   An exception class representing the errors produced by SQL Query execution failure.
''' </summary>
<Serializable()>
Public Class SqlQueryFailedException
	Inherits ApplicationException

	''' <summary>
	''' Set only by the constructors and read back by ErrorCode, it is never changed afterwards.
	''' </summary>
	Private _val_errorCode As Integer
	''' <summary>
	'''   Initializes a new instance of the <see cref="SqlQueryFailedException"/> class with serialized 
	'''   data.
	''' </summary>
	''' <param name="info">
	'''   The <see cref="SerializationInfo"/> that holds the serialized object data about the exception being thrown.
	''' </param>
	''' <param name="context">
	'''   The <see cref="StreamingContext"/> that contains contextual information about the source or destination.
	''' </param>
	Protected Sub New(info As SerializationInfo, context As StreamingContext)
		MyBase.New(info, context)
		' The keys "errorCode" and "failedQueryRequest" must match those written in GetObjectData.
		' A renamed key fails deserialization with SerializationException.
		_val_errorCode = CInt(info.GetValue("errorCode", GetType(Int32)))
		' The stored request is deserialized as part of the exception graph, so its concrete type
		' must itself be serializable.
		_val_FailedQueryRequest = CType(info.GetValue("failedQueryRequest", GetType(IQueryRequest)), IQueryRequest)
	End Sub

	''' <summary>
	'''   An integer value representing the error code sent by the SQL enginge.
	''' </summary>
	Public ReadOnly Property ErrorCode() As Integer
		Get
			Return _val_errorCode
		End Get
	End Property

	Private _val_FailedQueryRequest As IQueryRequest
	''' <summary>
	'''   An instance of the related <see cref="IQueryRequest"/> object.
	''' </summary>
	Public ReadOnly Property FailedQueryRequest() As IQueryRequest
		Get
			Return _val_FailedQueryRequest
		End Get
	End Property

	''' <summary>
	'''   Instantiates a new instance of <see cref="SqlQueryFailedException"/> class.
	''' </summary>
	''' <param name="failedQueryRequest">
	'''   A <see cref="IQueryRequest"/> request whose execution caused the error.
	''' </param>
	''' <param name="sourceException">
	'''   Original error information extracted from the executing SQL server.
	''' </param>
	''' <param name="errorCode">
	'''   An integer value specifying the type of the Sql error.
	''' </param>
	Public Sub New(ByVal failedQueryRequest As IQueryRequest, ByVal sourceException as Exception, ByVal errorCode as Integer)
		' For example, errorCode 42 with source message "Timeout" yields "SQL Error #42. Timeout".
		' sourceException must not be Nothing because its Message is read before the base
		' constructor runs.
		MyBase.New("SQL Error #" & errorCode.ToString() & ". " & sourceException.Message, sourceException)
		Me._val_errorCode = errorCode
		Me._val_FailedQueryRequest = failedQueryRequest
	End Sub

	''' <inheritdoc/>
	Public Overrides Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext)
		' The base call writes the standard exception fields. The two extra values follow under
		' the keys read by the protected constructor.
		MyBase.GetObjectData(info, context)
		info.AddValue("errorCode", Me._val_errorCode)
		info.AddValue("failedQueryRequest", Me._val_FailedQueryRequest)
	End Sub

End Class
End Namespace
