' Carries the outcome of one query: a packed result set plus the success flag, user-facing error
' text, validation messages and affected row count given at construction. Only ResultSet can be
' replaced afterwards. The DataSet view is unpacked from whichever result set is current when it
' is read.
Imports System.Data
Imports CALNENIX.Interfaces
Imports CALNENIX.SqlObjects

Namespace Server.DataAccess.SQLObjects
    <Serializable()> _
    Friend Class SimpleQueryResult
        Implements IQueryResult

        Public Sub New(ByVal resultSet As CALNENIX.Interfaces.IResultSet, ByVal success As Boolean, ByVal userFriendErrorMessage As String, ByVal validationMessages As System.Collections.Specialized.NameValueCollection, ByVal rowsAffected As Integer)
            ' The references are stored as given; the validation collection is shared with the
            ' caller rather than copied.
            val_ResultSet = resultSet
            _Success = success
            _UserFriendErrorMessage = userFriendErrorMessage
            _ValidationMessages = validationMessages
            _RowsAffected = rowsAffected
        End Sub

        Public ReadOnly Property DataSet() As System.Data.DataSet Implements IQueryResult.DataSet
            Get
                ' Calls Unpack on each read rather than storing a DataSet; with ResultSet set to
                ' Nothing, this throws a NullReferenceException.
                Return Me.ResultSet.Unpack()
            End Get
        End Property

        Public ReadOnly Property Success() As Boolean Implements IQueryResult.Success
            Get
                Return (_Success)
            End Get
        End Property
        Private _Success As Boolean

        Public ReadOnly Property UserFriendErrorMessage() As String Implements IQueryResult.UserFriendErrorMessage
            Get
                Return (_UserFriendErrorMessage)
            End Get
        End Property
        Private _UserFriendErrorMessage As String

        Public ReadOnly Property ValidationMessages() As System.Collections.Specialized.NameValueCollection Implements IQueryResult.ValidationMessages
            Get
                Return (_ValidationMessages)
            End Get
        End Property
        Private _ValidationMessages As System.Collections.Specialized.NameValueCollection

        Public ReadOnly Property RowsAffected() As Integer Implements IQueryResult.RowsAffected
            Get
                Return (_RowsAffected)
            End Get
        End Property
        Private _RowsAffected As Integer

        Public Property ResultSet() As IResultSet Implements IQueryResult.ResultSet
            Get
                Return val_ResultSet
            End Get
            Set(ByVal value As IResultSet)
                val_ResultSet = value
            End Set
        End Property
        Private val_ResultSet As IResultSet

    End Class
End Namespace
