' Connects network access tokens to the installation's salt table and delegates the cryptographic
' work to an INetworkAccessTokenValidationStrategy. SignNetworkAccessToken picks the salt
' currently meant for signing, writes its SaltID into the token and signs with its content.
' ValidateNetworkAccessToken later reads that SaltID back from the token to fetch the same salt
' and verify the signature. This lets tokens signed before a salt change still validate, as long
' as the old salt can still be looked up.
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.Implementation.InstallationDatabase
Imports CALNENIX.Server.Implementation.Security.Signing

Namespace Security.Authentication
    Public Class MilerelAuthenticationStrategy

        ''' <summary>
        ''' The strategy passed in is used for every sign and validate call and cannot be replaced
        ''' afterwards.
        ''' </summary>
        Public Sub New(ByVal networkAccessTokenValidationStrategy As INetworkAccessTokenValidationStrategy)
            Me._NetworkAccessTokenValidationStrategy = networkAccessTokenValidationStrategy
        End Sub

        Public ReadOnly Property NetworkAccessTokenValidationStrategy As INetworkAccessTokenValidationStrategy

        Public Sub ValidateNetworkAccessToken(ByVal networkAccessToken As INetworkAccessToken)
            ' Only these two concrete token types are accepted. Both are cast to
            ' IMilerelUserToken below, so any type added here must implement it.
            If ((Not TypeOf networkAccessToken Is PreliminaryNetworkAccessToken) AndAlso (Not TypeOf networkAccessToken Is NetworkAccessToken)) Then
                Throw New CALNENIX.Security.ApplicationSecurityException("The specified type of access tokens is not supported.")
            End If
            Dim milerelUserToken As IMilerelUserToken = CType(networkAccessToken, IMilerelUserToken)
            Dim seat As SeatInformation = milerelUserToken.SeatInformation
            Dim saltId As Integer = milerelUserToken.SaltID
            Dim authenticationSalt As Byte() = Nothing


            ' The salt is chosen by the ID stored in the token, not by the current signing salt.
            authenticationSalt = InstallationInfoHelper.GetSaltThatWasUsedForSigning(seat, saltId)
            Me.NetworkAccessTokenValidationStrategy.Validate(networkAccessToken, authenticationSalt)
        End Sub

        Public Sub SignNetworkAccessToken(networkAccessToken As INetworkAccessToken)
            If ((Not TypeOf networkAccessToken Is PreliminaryNetworkAccessToken) AndAlso (Not TypeOf networkAccessToken Is NetworkAccessToken)) Then
                Throw New CALNENIX.Security.ApplicationSecurityException("The specified type of access tokens is not supported.")
            End If
            Dim milerelUserToken As IMilerelUserToken = CType(networkAccessToken, IMilerelUserToken)
            Dim seat As SeatInformation = milerelUserToken.SeatInformation
            Dim saltTableRecord As DataSet_Installation.DataTable_SaltRow
            saltTableRecord = InstallationInfoHelper.FindSaltToBeUsedForSigning(seat)

            ' The ID is set before Sign runs, so it is part of the token when the signature is
            ' computed and is available to a later validation.
            milerelUserToken.SaltID = saltTableRecord.SaltID
            Me.NetworkAccessTokenValidationStrategy.Sign(networkAccessToken, saltTableRecord.Content)
        End Sub


    End Class
End Namespace
