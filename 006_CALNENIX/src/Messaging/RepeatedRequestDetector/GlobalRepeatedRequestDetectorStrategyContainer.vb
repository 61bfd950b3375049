' Holds one process-wide repeated-request detector strategy in a shared field that any code can
' set and read through a static property.
Namespace Messaging.RepeatedRequestDetector
    Public Class GlobalRepeatedRequestDetectorStrategyContainer
        ''' <summary>
        ''' Gets or sets the repeated request detector strategy.
        ''' </summary>
        ''' <value>The repeated request detector strategy.</value>
        Public Shared Property RepeatedRequestDetectorStrategy() As IRepeatedRequestDetectorStrategy
            Get
                Return val_RepeatedRequestDetectorStrategy
            End Get
            Set(ByVal value As IRepeatedRequestDetectorStrategy)
                val_RepeatedRequestDetectorStrategy = Value
            End Set
        End Property
        Private Shared val_RepeatedRequestDetectorStrategy As IRepeatedRequestDetectorStrategy

        Private Shared val_RepeatedRequestDetectorStrategyLock As Object = New Object()

        ''' <summary>
        ''' Private constructor keeps the class from being instantiated; it only carries the shared
        ''' property.
        ''' </summary>
        Private Sub New()
        End Sub
    End Class
End Namespace
