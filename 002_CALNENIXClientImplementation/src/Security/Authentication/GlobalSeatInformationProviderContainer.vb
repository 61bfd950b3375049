' Holds one seat information provider shared across the process, guarded by a private lock for
' reads and writes. The authentication proxy setup copies it into the remoting context it builds.
Imports System.Runtime.Remoting.Contexts
Imports System.Runtime.Remoting.Messaging

Namespace Security.Authentication
    Public Class GlobalSeatInformationProviderContainer
        ''' <summary>
        ''' The private constructor keeps the container purely shared, so no instances are made.
        ''' </summary>
        Private Sub New()

        End Sub

        Private Shared val_seatInformationProvider As ISeatInformationProvider
        Private Shared ReadOnly val_seatInformationProviderLock As New Object

        Public Shared Property SeatInformationProvider() As ISeatInformationProvider
            <DebuggerStepThrough()>
            Get
                SyncLock val_seatInformationProviderLock
                    Return val_seatInformationProvider
                End SyncLock
            End Get
            <DebuggerStepThrough()>
            Set(value As ISeatInformationProvider)
                SyncLock val_seatInformationProviderLock
                    val_seatInformationProvider = value
                End SyncLock
            End Set
        End Property
    End Class
End Namespace
