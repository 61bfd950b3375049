''' <summary>
''' Declares six functions: one sets SSO connection parameters, and the others read, create, update
''' and check a customer's SSO login and link a customer to one. They return Boolean, String or
''' String() values, and the interface adds ErrorMessage and IsLinkSuccessful properties and a
''' Finalize sub. UpdateSSOLoginInfo takes three Boolean switches that choose whether to change the
''' user name, the email and the password.
''' </summary>
Public Interface IMilerelSSOInterface

    Function SetSSOParameters(ByVal sSSOURL As String, ByVal sSSOVendorUserName As String, ByVal sSSOVendorPassword As String) As Boolean
    Function GetSSOLoginInformation(ByVal sCustomerID As String) As String()
    Function CreateSSOLoginInfo(ByVal sCustomerID As String, ByVal sUserName As String, ByVal sPassword As String, ByVal sEmailAddress As String) As String
    Function UpdateSSOLoginInfo(ByVal sCurrentEmailAddress As String, ByVal sNewUserName As String, ByVal sNewEmailAddress As String, ByVal sNewPassword As String, ByVal bUpdateUserName As Boolean, ByVal bUpdateEmailAddress As Boolean, ByVal bUpdatePassword As Boolean) As Boolean
    Function IsEmailExists(ByVal sEmailAddress As String, ByVal sCustomerID As String) As Boolean
    Function AssocCusWithSSOLogin(ByVal sCustomerId As String, ByVal sUserName As String) As Boolean

    Property ErrorMessage() As String
    Property IsLinkSuccessful() As Boolean

    Sub Finalize()

End Interface
