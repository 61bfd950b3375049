Imports System.Data.Common
Imports System.Security.Cryptography
Imports CALNENIX.Security
Imports CALNENIX.Server.Implementation

Namespace SecurityManagement

   ''' <summary>
   ''' Provides a number of services needed for manipulating passwords
   ''' </summary>
   ''' <remarks></remarks>
   Friend NotInheritable Class PasswordChangingService

      Private Sub New()
         '  cannot instantiate this
      End Sub


      ''' <summary>
      ''' Creates the RSA crypto service provider.
      ''' </summary>
      ''' <returns>
      ''' An instance of the RSACryptoService object
      ''' </returns>
      ''' <remarks></remarks>
      Public Shared Function CreateRSACryptoServiceProvider() As RSACryptoServiceProvider
         Dim cspParameters As New CspParameters()
         cspParameters.Flags = CspProviderFlags.UseMachineKeyStore
         CreateRSACryptoServiceProvider = New RSACryptoServiceProvider(1024, cspParameters)
         ' the key pair lives in PSM_PASSWORD_KEY; a key container file would be left behind on each call
         CreateRSACryptoServiceProvider.PersistKeyInCsp = False
      End Function

      ''' <summary>
      ''' Fetches the RSA private key corresponding to the given key ID
      ''' and password salt for the same ID from the database
      ''' The supplied RSA service provider gets filled with the private parameters
      ''' </summary>
      ''' <param name="keyID">The key ID.</param>
      ''' <param name="dbConnection">The database connection to use for fetching the decoding RSA key.</param>
      ''' <param name="rsaCryptoServiceProvider">The client side service provider which will be filled with the key's private parameters from the database</param>
      ''' <param name="salt">The current salt</param>
      ''' <remarks></remarks>
      Public Shared Sub FetchRSAAndSaltFromDatabase(dbConnection As Data.IDbConnection,
                                                    keyID As Integer,
                                                    ByRef rsaCryptoServiceProvider As RSACryptoServiceProvider,
                                                    ByRef salt As Byte())
         Dim keyIDParam As IDbDataParameter
         Dim Command As DbCommand

         'Initialize the salt and RSA service so we can tell whether they have been filled
         salt = Nothing
         rsaCryptoServiceProvider = PasswordChangingService.CreateRSACryptoServiceProvider()

         Command = DirectCast(dbConnection.CreateCommand(), DbCommand)
         Command.CommandType = CommandType.Text
         Command.CommandText = "SELECT SALT, PRIVATE_KEY " +
                               "FROM PSM_PASSWORD_KEY " +
                               "WHERE KEY_ID = @KeyId"
         keyIDParam = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.Int32, ParameterDirection.Input,
                                                                    "@KeyId", 4,
                                                                    keyID)
         Using reader As DbDataReader = Command.ExecuteReader()
            If Not reader.Read() Then
               Throw New ApplicationSecurityException(
                     "The specified key ID was not found. Probably, the RSA key has expired.")
            End If

            salt = DirectCast(reader("SALT"), Byte())
            rsaCryptoServiceProvider.FromXmlString(CStr(reader("PRIVATE_KEY")))
         End Using
      End Sub
   End Class
End Namespace
