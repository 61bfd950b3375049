' Holds one replaceable INetworkAccessTokenValidationStrategy in a read-write property.
Namespace Security.Signing

    Public Class GlobalNetworkAccessTokenContainer

        Private val_NetworkAccessTokenValidationStrategy As INetworkAccessTokenValidationStrategy

        Public Property NetworkAccessTokenValidationStrategy() As INetworkAccessTokenValidationStrategy
            Get
                Return val_NetworkAccessTokenValidationStrategy
            End Get
            Set(ByVal value As INetworkAccessTokenValidationStrategy)
                val_NetworkAccessTokenValidationStrategy = value
            End Set
        End Property

        ''' <summary>
        ''' Because the constructor is private, no code outside this class can create an instance.
        ''' </summary>
        Private Sub New()

        End Sub
    End Class

End Namespace
