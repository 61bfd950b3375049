' Holds the single process-wide installation dataset that InstallationInfoHelper reads and the
' loaders replace. The getter and setter lock on SyncRoot, which is the instance itself, so they
' make only the swap of the reference atomic; the dataset's contents are not guarded.
Namespace InstallationDatabase

    Public Class GlobalInstallationInfoContainer

        Private Shared val_Instance As GlobalInstallationInfoContainer = New GlobalInstallationInfoContainer

        Public Shared ReadOnly Property Instance As GlobalInstallationInfoContainer
            <DebuggerStepThrough()>
            Get
                Return val_Instance
            End Get
        End Property

        Private Sub New()
            MyBase.New()

        End Sub

        ''' <summary>
        ''' Starts as an empty dataset, so lookups before the first load find no rows rather than
        ''' hitting Nothing.
        ''' </summary>
        Private val_DataSet_Installation As DataSet_Installation = New DataSet_Installation
        Public Property DataSet_Installation As DataSet_Installation
            <DebuggerStepThrough()>
            Get
                SyncLock SyncRoot
                    Return Me.val_DataSet_Installation
                End SyncLock
            End Get
            <DebuggerStepThrough()>
            Set(ByVal value As DataSet_Installation)
                SyncLock SyncRoot
                    Me.val_DataSet_Installation = value
                End SyncLock
            End Set
        End Property

        Public ReadOnly Property SyncRoot As Object
            <DebuggerStepThrough()>
            Get
                Return Me
            End Get
        End Property

    End Class

End Namespace
