' Holds one process-wide fetching strategy in a shared field. The private constructor prevents
' instances, and the property returns Nothing until a caller assigns a strategy.
Namespace Common
    Public Class ApplicationContextProvider

#Region " Fields "
        Private Shared val_ApplicationContextFetchingStrategy As IApplicationContextFetchingStrategy
#End Region

#Region " Constructors "

        Private Sub New()
        End Sub

#End Region

#Region " Properties "

        Public Shared Property ApplicationContextFetchingStrategy() As IApplicationContextFetchingStrategy
            Get
                Return val_ApplicationContextFetchingStrategy
            End Get
            Set(ByVal Value As IApplicationContextFetchingStrategy)
                val_ApplicationContextFetchingStrategy = Value
            End Set
        End Property
#End Region

    End Class
End Namespace
