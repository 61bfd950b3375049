Imports System.Security.Cryptography
Imports System.Text

Namespace Security
Public Class PasswordHashsumCalculationHelper

   Private Sub New()
   End Sub

   ''' <summary>
   ''' Calculates the password hash sum when storing the password in the database. 
   ''' </summary>
   ''' <param name="databaseSalt">The database salt. </param>
   ''' <param name="login">The login.</param>
   ''' <param name="password">The password.</param>
   Public Shared Function CalculatePasswordDatabaseHashsum(ByVal databaseSalt() As Byte, _
                                                           ByVal login As String, _
                                                           ByVal password As String) As Byte()

      If login Is Nothing Then Throw New ArgumentNullException("login")
      If login.Length <= 0 Then Throw New ArgumentException("The user id field must not be empty.")
      If password Is Nothing Then Throw New ArgumentNullException("password")
      If password.Length <= 0 Then Throw New ArgumentException("The password field must not be empty.")
      If login.Contains("'") OrElse login.Contains("""") Then Throw New ApplicationSecurityException("The password must not contain quotation characters such as ' or """)
      Dim alg As HMACSHA1 = New HMACSHA1(Encoding.UTF32.GetBytes(password))
      Try
         ' A given salt goes before the login; without one the hash is the same as before.
         Return alg.ComputeHash(If(databaseSalt, New Byte() {}).Concat(Encoding.UTF32.GetBytes(login)).ToArray())
      Finally
         alg.Clear()
      End Try

   End Function

   ''' <summary>
   ''' Calculates the password hash sum during logon to COM+. 
   ''' </summary>
   ''' <param name="passwordHashsum">The password hashsum (has been calculated during storing the password to the database).</param>
   ''' <param name="authenticationSalt">The authentication salt. </param>
   Public Shared Function CalculateNetworkHashsum(ByVal passwordHashsum() As Byte, _
                                                  ByVal authenticationSalt() As Byte) As Byte()

      Dim alg As HMACSHA1 = New HMACSHA1(authenticationSalt)
      Try
         Return alg.ComputeHash(passwordHashsum)
      Finally
         alg.Clear()
      End Try
   End Function

End Class
End Namespace
