Namespace Server.DataAccess

    ''' <summary>
    ''' Provides a means for users and application-types to obtain services from the 
    ''' CALNENIX.Server.DataAccess classes without adding them as dependencies.
    ''' </summary>
    Public Class SQLConnectionManagerServices

        ''' <summary>
        ''' Nothing until InitializeServices runs; calling it again replaces the manager for all
        ''' later readers.
        ''' </summary>
        Private Shared _SQLConnectionManager As ISQLConnectionManager
        Private Shared _classLock As New Object()

        ''' <summary>
        ''' Initializes the services.
        ''' </summary>
        ''' <param name="SQLConnectionManager">An ISQLConnectionManager implemented 
        ''' by Web.DataAccess</param>
        ''' <remarks>This is ordinarily executed by an Application Startup method.</remarks>
        Public Shared Sub InitializeServices( _
          ByVal SQLConnectionManager As ISQLConnectionManager)

            ' Pairs with the lock in the getter so a manager assigned on one thread is seen by
            ' readers on other threads.
            SyncLock _classLock
                _SQLConnectionManager = SQLConnectionManager
            End SyncLock

        End Sub

        ''' <summary>
        ''' An ISQLConnectionManager as implemented by CALNENIX.Web.DataAccess, 
        ''' or null if it has not been initialized.
        ''' </summary>
        Public Shared ReadOnly Property SQLConnectionManager() As ISQLConnectionManager
            Get
                ' Callers must handle Nothing when startup has not initialized the services.
                SyncLock _classLock
                    Return _SQLConnectionManager
                End SyncLock
            End Get
        End Property

    End Class

End Namespace
