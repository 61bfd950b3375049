Imports CALNENIX.Server.DataAccess.SQLObjects.Transactioning

Namespace Server.DataAccess.SQLObjects
<Serializable>
Friend Class SqlTransactionContext
    Implements ITransactionContext

    Private _val_RequiredTransactionIsolationLevel As IsolationLevel
    ''' <summary>
    ''' Stays Unspecified, with no transaction begun, until a call asks for a specific level.
    ''' </summary>
    Private _val_TransactionIsolationLevel As IsolationLevel = IsolationLevel.Unspecified
    Private _val_SqlTransaction As Data.SqlClient.SqlTransaction

    Public Sub New(requiredTransactionIsolationLevel As IsolationLevel)
        _val_RequiredTransactionIsolationLevel = requiredTransactionIsolationLevel
    End Sub

    ''' <summary>
    ''' Begins a transaction only on the first call that asks for a specific level. Later calls
    ''' reuse it and only check that the open level is at least as strict, comparing enum values.
    ''' Open ReadCommitted (4096) with Serializable (1048576) requested throws; ReadUncommitted
    ''' (256) requested passes.
    ''' </summary>
    Friend Sub SetupIsolationLevel(connection As SqlClient.SqlConnection, transactionIsolationLevel As IsolationLevel)
        If transactionIsolationLevel = IsolationLevel.Unspecified Then
            ' ok : any transactionIsolationLevel will do
        ElseIf Me.TransactionIsolationLevel = IsolationLevel.Unspecified Then
            'we may have a transaction open now (in the case the Statements list has replacement statements a new TC be cue issued for every subQuery, but the transaction must be only started once)
            _val_TransactionIsolationLevel = transactionIsolationLevel
            _val_SqlTransaction = connection.BeginTransaction(transactionIsolationLevel)
        ElseIf Me.TransactionIsolationLevel < transactionIsolationLevel Then
            'e.g requiredTransactionIsolationLevel = Serializable, and the current transactionIsolationLevel is just ReadCommited...
            Throw New InsufficientIsolationLevelException(Me.TransactionIsolationLevel.ToString(),
                                                   transactionIsolationLevel.ToString())
        End If
    End Sub

    Public ReadOnly Property RequiredTransactionIsolationLevel() As IsolationLevel _
        Implements ITransactionContext.RequiredTransactionIsolationLevel
        Get
            Return _val_RequiredTransactionIsolationLevel
        End Get
    End Property

    Public ReadOnly Property TransactionIsolationLevel() As IsolationLevel _
        Implements ITransactionContext.TransactionIsolationLevel
        Get
            Return _val_TransactionIsolationLevel
        End Get
    End Property

    Public ReadOnly Property SqlTransaction() As SqlClient.SqlTransaction
        <DebuggerStepThrough()>
        Get
            Return _val_SqlTransaction
        End Get
    End Property
End Class
End Namespace
