''' <summary>
''' Wraps two web-service proxies so the rest of the program can read IMS roles and manage SSO
''' accounts without handling vendor credentials itself. Each class keeps the vendor user name and
''' password given to its constructor and passes them as the first two arguments of its proxy calls;
''' only one SSOCustomerGetByCustomerToken overload accepts other credentials. Customers are keyed
''' on the services by a composite id of master id, a pipe and sub id, so master "M100" with sub 2
''' becomes "M100|2". Both constructors set the process-wide ServicePointManager protocol to TLS
''' 1.2, which also applies to other connections in the process that rely on it. Some methods turn
''' failures into Nothing or False, while the rest let proxy exceptions reach the caller.
''' </summary>
Public Class IMSLoginManager

    ''' <summary>
    ''' Vendor credentials sent with both IMS calls; they are stored as given, with no check for
    ''' Nothing or empty.
    ''' </summary>
    Private _SSOVendorUserName As String
    Private _SSOVendorPassword As String
    Private _IMSWebReferenceURL As String
    Private _wsLoginIMS As IMSWebService.IMService

    Public Sub New(ByVal SSOVendorUserName As String, ByVal SSOVendorPassword As String, ByVal IMSWebReferenceURL As String)
        _SSOVendorUserName = SSOVendorUserName
        _SSOVendorPassword = SSOVendorPassword
        _IMSWebReferenceURL = IMSWebReferenceURL
        _wsLoginIMS = New IMSWebService.IMService
        ' This is a static setting shared by the whole process, so each construction of either
        ' manager resets it to TLS 1.2 only.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        ' An empty or Nothing URL leaves the proxy's built-in address in place.
        If (Not String.IsNullOrEmpty(IMSWebReferenceURL)) Then
            _wsLoginIMS.Url = IMSWebReferenceURL
        End If
    End Sub

    ''' <summary>
    ''' Returns the roles for the vendor account itself; any exception from the proxy is caught and
    ''' Nothing is returned, so callers must test for Nothing before use.
    ''' </summary>
    Public Function GetVendorRoles() As IMSWebService.IMSVendorRolesGetResult
        Dim result As IMSWebService.IMSVendorRolesGetResult = Nothing
        Try
            result = _wsLoginIMS.IMSVendorRolesGet(_SSOVendorUserName, _SSOVendorPassword)

        Catch ex As Exception

        End Try
        Return result
    End Function

    ''' <summary>
    ''' Sends the composite id, e.g. MasterCustomerID "M100" and SubCustomerID 2 become "M100|2";
    ''' any failure yields Nothing, as in GetVendorRoles.
    ''' </summary>
    Public Function GetCustomerRoles(ByVal MasterCustomerID As String, ByVal SubCustomerID As Integer) As IMSWebService.IMSCustomerRoleGetResult
        Dim result As IMSWebService.IMSCustomerRoleGetResult = Nothing
        Try
            result = _wsLoginIMS.IMSCustomerRoleGetByCalnenixCustomerId(_SSOVendorUserName, _SSOVendorPassword, MasterCustomerID & "|" & SubCustomerID)

        Catch ex As Exception

        End Try
        Return result
    End Function

End Class

''' <summary>
''' Covers SSO account lookups, creation, updates, password resets, enabling and identifier linking;
''' only UpdateVendorCustomerIdIntoSSO and the two delete methods catch proxy exceptions.
''' </summary>
Public Class SSOLoginManager
    Private _SSOVendorUserName As String
    Private _SSOVendorPassword As String
    Private _SSOWebReferenceURL As String
    ''' <summary>
    ''' Set only by the five-argument constructor and Nothing otherwise; the two password-reset
    ''' methods pass it to the service.
    ''' </summary>
    Private _SSOVendorIdentifier As String
    Private _wsLoginSSO As SSOWebService.service
    ''' <summary>
    ''' Besides deciding whether the constructor applies the URL, no method here consults this flag,
    ''' so calls still go out when it is False; callers read it through IsSSOEnable.
    ''' </summary>
    Private _IsSSOEnable As Boolean

    Public Sub New(ByVal SSOVendorUserName As String, ByVal SSOVendorPassword As String, ByVal SSOWebReferenceURL As String, ByVal IsEnable As Boolean)
        _SSOVendorUserName = SSOVendorUserName
        _SSOVendorPassword = SSOVendorPassword
        _SSOWebReferenceURL = SSOWebReferenceURL
        _IsSSOEnable = IsEnable
        _wsLoginSSO = New SSOWebService.service
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        ' When disabled, the proxy keeps its default URL even if one was supplied.
        If _IsSSOEnable Then
            If (Not String.IsNullOrEmpty(SSOWebReferenceURL)) Then
                _wsLoginSSO.Url = SSOWebReferenceURL
            End If
        End If
    End Sub


    ''' <summary>
    ''' Chains to the four-argument constructor first, so the proxy, URL and TLS setting are in
    ''' place before the identifier is stored.
    ''' </summary>
    Public Sub New(ByVal SSOVendorUserName As String, ByVal SSOVendorPassword As String, ByVal SSOWebReferenceURL As String, ByVal SSOVendorIdentifier As String, ByVal IsEnable As Boolean)
        Me.New(SSOVendorUserName, SSOVendorPassword, SSOWebReferenceURL, IsEnable)
        _SSOVendorIdentifier = SSOVendorIdentifier
    End Sub

    Public ReadOnly Property IsSSOEnable As Boolean
        Get
            Return _IsSSOEnable
        End Get
    End Property


    ''' <summary>
    ''' The user is found by current email alone, unlike the CalnenixCustomerId variants used in
    ''' UpdateSSOLoginInfo.
    ''' </summary>
    Public Function UpdateSSOUserPassword(ByVal CurrentUserEmail As String, ByVal NewPassword As String) As Boolean
        Dim ssoResult As SSOWebService.SSOCustomerUpdateResult = _wsLoginSSO.SSOCustomerUpdatePassword(_SSOVendorUserName, _SSOVendorPassword, CurrentUserEmail, NewPassword)

        Return ssoResult.Result
    End Function

    Public Function UpdateSSOUserEmail(ByVal CurrentUserEmail As String, ByVal NewUserEmail As String) As Boolean
        Dim ssoResult As SSOWebService.SSOCustomerUpdateResult
        ssoResult = _wsLoginSSO.SSOCustomerUpdateEmail(_SSOVendorUserName, _SSOVendorPassword, CurrentUserEmail, NewUserEmail)
        Return ssoResult.Result
    End Function

    ''' <summary>
    ''' Builds the composite id, e.g. MCID "M100" and SCID 3 give "M100|3", and sends it together
    ''' with both email addresses.
    ''' </summary>
    Public Function UpdateSSOUserEmailByCalnenixCustomerId(ByVal CurrentUserEmail As String, ByVal NewUserEmail As String, ByVal MCID As String, ByVal SCID As Integer) As Boolean
        Dim MCIDSCID As String = MCID & "|" & SCID.ToString()

        Dim ssoResult As SSOWebService.SSOCustomerUpdateResult
        ssoResult = _wsLoginSSO.SSOCustomerUpdateEmailByCalnenixID(_SSOVendorUserName, _SSOVendorPassword, CurrentUserEmail, NewUserEmail, MCIDSCID)

        Return ssoResult.Result
    End Function

    Public Function UpdateSSOUserName(ByVal CurrentUserEmail As String, ByVal NewUserName As String) As Boolean
        Dim ssoResult As SSOWebService.SSOCustomerUpdateResult
        ssoResult = _wsLoginSSO.SSOCustomerUpdateUserName(_SSOVendorUserName, _SSOVendorPassword, CurrentUserEmail, NewUserName)
        Return ssoResult.Result
    End Function

    ''' <summary>
    ''' Same lookup as GetSSOUserByEmail, reduced to its UserExists flag.
    ''' </summary>
    Public Function DoesSSOEmailExist(ByVal NewUserEmail As String) As Boolean
        Dim ssoResult As SSOWebService.SSOCustomerGetResult
        ssoResult = _wsLoginSSO.SSOCustomerGetByEmail(_SSOVendorUserName, _SSOVendorPassword, NewUserEmail)

        Return ssoResult.UserExists
    End Function

    Public Function GetSSOUserByEmail(ByVal NewUserEmail As String) As SSOWebService.SSOCustomerGetResult
        Dim ssoResult As SSOWebService.SSOCustomerGetResult
        ssoResult = _wsLoginSSO.SSOCustomerGetByEmail(_SSOVendorUserName, _SSOVendorPassword, NewUserEmail)

        Return ssoResult
    End Function

    ''' <summary>
    ''' Outcome of MatchSSOEmailAndVendorCustomerId, which returns only the first three values and
    ''' never Ignore.
    ''' </summary>
    Public Enum SyncEmailEnum
        MatchSSOIdentification = 0
        SSOEmailAlreadyExistForOther = 1
        SSOEmailNotExist = 2
        Ignore = 3
    End Enum

    ''' <summary>
    ''' Finds the user by email, then asks which vendor customer id is linked to that user name.
    ''' With a user linked to "M100|2", a call with "M100" and 2 gives MatchSSOIdentification;
    ''' "M100" and 3 gives SSOEmailAlreadyExistForOther, as does a user with no link at all.
    ''' </summary>
    Public Function MatchSSOEmailAndVendorCustomerId(ByVal NewUserEmail As String, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer) As SyncEmailEnum
        Dim VendorCustomerId As String

        VendorCustomerId = MasterCustomerId & "|" & SubCustomerId

        Dim ssoResult As SSOWebService.SSOCustomerGetResult
        ssoResult = GetSSOUserByEmail(NewUserEmail)

        If ssoResult.UserExists Then
            Dim DoesVendorCustomerExistResult As SSOWebService.SSOVendorCustomerResult = _wsLoginSSO.SSOCustomerDoesVendorCustomerExist(_SSOVendorUserName, _SSOVendorPassword, ssoResult.UserName)
            If DoesVendorCustomerExistResult.VendorCustomerAlreadyExist AndAlso VendorCustomerId = DoesVendorCustomerExistResult.VendorCustomerId Then
                Return SyncEmailEnum.MatchSSOIdentification
            Else
                Return SyncEmailEnum.SSOEmailAlreadyExistForOther
            End If
        Else
            Return SyncEmailEnum.SSOEmailNotExist
        End If


    End Function

    ''' <summary>
    ''' Reads the record keyed by the composite id; GetSSOLoginInformation calls the same service
    ''' method with an id the caller built.
    ''' </summary>
    Public Function GetSSOCustomerRecordByVendorCustomerId(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer) As SSOWebService.SSOCustomerGetResult
        Dim VendorCustomerId As String

        VendorCustomerId = MasterCustomerId & "|" & SubCustomerId

        Dim ssoResult As SSOWebService.SSOCustomerGetResult

        ssoResult = _wsLoginSSO.SSOCustomerGet(_SSOVendorUserName, _SSOVendorPassword, VendorCustomerId)


        Return ssoResult
    End Function

    ''' <summary>
    ''' Returns True only when the service echoes back exactly the identifier sent; an exception, a
    ''' Nothing identifier or a different value all give False.
    ''' </summary>
    Public Function UpdateVendorCustomerIdIntoSSO(ByVal SSOUserName As String, ByVal MilerelVendorCustomerId As String) As Boolean
        Dim ssoResult As SSOWebService.VendorSSOCustomerIdentifierSetResult


        Try
            ssoResult = _wsLoginSSO.CALNENIXCustomerIdentifierSet(_SSOVendorUserName, _SSOVendorPassword, SSOUserName, MilerelVendorCustomerId)
        Catch ex As Exception
            Return False
        End Try

        If ssoResult.CustomerIdentifier IsNot Nothing AndAlso ssoResult.CustomerIdentifier = MilerelVendorCustomerId Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' The XML string is forwarded unchanged; any exception becomes a Nothing return, so Nothing
    ''' means the call failed.
    ''' </summary>
    Public Function DeleteDuplicateCustomerFromSSO(ByVal DuplicateCustomerXML As String) As SSOWebService.SSODeleteDuplicateCustomerResult
        Dim ssoResult As SSOWebService.SSODeleteDuplicateCustomerResult
        Try
            ssoResult = _wsLoginSSO.SSODeleteDuplicateCustomer(_SSOVendorUserName, _SSOVendorPassword, DuplicateCustomerXML)
            Return ssoResult
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Unlike the composite-id methods, the master and sub ids go to the service as two separate
    ''' strings.
    ''' </summary>
    Public Function DeleteAnonymizedCustomerFromSSO(ByVal masterCustomerId As String, ByVal subCustomerId As String) As SSOWebService.SSODeleteAnonymizedCustomerResult
        Dim ssoResult As SSOWebService.SSODeleteAnonymizedCustomerResult
        Try
            ssoResult = _wsLoginSSO.SSODeleteAnonymizedCustomer(_SSOVendorUserName, _SSOVendorPassword, masterCustomerId, subCustomerId)
            Return ssoResult
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns {Email, UserName, "TRUE" or "FALSE"} with the third element taken from
    ''' DisableAccountFlag, or Nothing when no user exists for sCustomerID.
    ''' </summary>
    Public Function GetSSOLoginInformation(ByVal sCustomerID As String) As String()
        Dim ssoResult As SSOWebService.SSOCustomerGetResult
        Dim result() As String = Nothing
        ssoResult = _wsLoginSSO.SSOCustomerGet(_SSOVendorUserName, _SSOVendorPassword, sCustomerID)

        If ssoResult.UserExists Then
            result = New String() {ssoResult.Email, ssoResult.UserName, IIf(ssoResult.DisableAccountFlag, "TRUE", "FALSE")}
        End If

        Return result
    End Function

    ''' <summary>
    ''' Uses the stored vendor credentials; the overload below lets a caller query with a different
    ''' vendor account through the same proxy.
    ''' </summary>
    Public Function SSOCustomerGetByCustomerToken(ByVal customerToken As String) As SSOWebService.SSOCustomerGetResult
        Return SSOCustomerGetByCustomerToken(customerToken, _SSOVendorUserName, _SSOVendorPassword)
    End Function

    Public Function SSOCustomerGetByCustomerToken(ByVal customerToken As String, ByVal ssoVendorUserName As String, ByVal ssoVendorPassword As String) As SSOWebService.SSOCustomerGetResult
        Return _wsLoginSSO.SSOCustomerGetByCustomerToken(ssoVendorUserName, ssoVendorPassword, customerToken)
    End Function

    ''' <summary>
    ''' Registers the login, then links the user name to sCustomerID. The steps are separate, so if
    ''' linking fails the login already exists and False comes back with the first link error.
    ''' IsRandomPassword picks the register call; both receive sPassword and two empty strings. On
    ''' return, ErrorMessage holds either a success text or Errors(0) from the failed step.
    ''' </summary>
    Public Function CreateSSOLoginInfo(ByVal sCustomerID As String, ByVal sUserName As String, ByVal sPassword As String, ByVal sEmailAddress As String, ByRef ErrorMessage As String, Optional ByVal SSOCustomerTokenNeeded As Boolean = True, Optional ByVal IsRandomPassword As Boolean = False) As Boolean
        ' Declared without a type, so members such as Result and Errors are resolved late-bound at
        ' run time, which needs Option Strict Off.
        Dim resultRegister
        Dim resultSet
        Dim sReturnString As String = ""
        ErrorMessage = ""
        If (IsRandomPassword) Then
            resultRegister = _wsLoginSSO.SSOCustomerRegisterWithRandomPassword(_SSOVendorUserName, _SSOVendorPassword, sUserName, sPassword, sEmailAddress, "", "", SSOCustomerTokenNeeded)
        Else
            resultRegister = _wsLoginSSO.SSOCustomerRegisterLogin(_SSOVendorUserName, _SSOVendorPassword, sUserName, sPassword, sEmailAddress, "", "", SSOCustomerTokenNeeded)
        End If

        If resultRegister.Result = True Then
            resultSet = _wsLoginSSO.CALNENIXCustomerIdentifierSet(_SSOVendorUserName, _SSOVendorPassword, sUserName, sCustomerID)
            If Not resultSet.Errors Is Nothing Then
                ErrorMessage = resultSet.Errors(0)
                CreateSSOLoginInfo = False
            Else
                ErrorMessage = "SSO Login Created Sucessfully."
                CreateSSOLoginInfo = True
            End If
        Else
            ErrorMessage = resultRegister.Errors(0)
            CreateSSOLoginInfo = False
        End If
    End Function

    ''' <summary>
    ''' Applies email, then user name, then password, each only when its flag is set, and stops at
    ''' the first failure. Earlier steps are not undone, so a False return can leave the email
    ''' changed and the password not. The email change matches on current email and
    ''' CalnenixCustomerId; the other two use the id alone.
    ''' </summary>
    Public Function UpdateSSOLoginInfo(ByVal sCurrentEmailAddress As String, ByVal sNewUserName As String, ByVal sNewEmailAddress As String, ByVal sNewPassword As String, ByVal bUpdateUserName As Boolean, ByVal bUpdateEmailAddress As Boolean, ByVal bUpdatePassword As Boolean, ByVal CalnenixCustomerId As String, ByRef ErrorMessage As String) As Boolean
        Dim resultEmail
        Dim resultPassword
        Dim resultUserName

        ErrorMessage = ""

        If bUpdateEmailAddress Then
            'update user email address
            resultEmail = _wsLoginSSO.SSOCustomerUpdateEmailByCalnenixID(_SSOVendorUserName, _SSOVendorPassword, sCurrentEmailAddress, sNewEmailAddress, CalnenixCustomerId)
            If Not resultEmail.Result Then
                ErrorMessage = resultEmail.Errors(0)
                Return False
            End If
        End If

        If bUpdateUserName Then
            resultUserName = _wsLoginSSO.SSOCustomerUpdateUserNameByCalnenixID(_SSOVendorUserName, _SSOVendorPassword, sNewUserName, CalnenixCustomerId)
            If Not resultUserName.Result Then
                ErrorMessage = resultUserName.Errors(0)
                Return False
            End If
        End If

        If bUpdatePassword Then
            'update user password
            resultPassword = _wsLoginSSO.SSOCustomerUpdatePasswordByCalnenixID(_SSOVendorUserName, _SSOVendorPassword, CalnenixCustomerId, sNewPassword)
            If Not resultPassword.Result Then
                ErrorMessage = resultPassword.Errors(0)
                Return False
            End If
        End If

        ErrorMessage = "SSO Login Information Updated sucessfully."
        Return True
    End Function

    ''' <summary>
    ''' Returns NotExist when no user has the name, None when it is linked to exactly sCustomerID,
    ''' and Exist otherwise, including a found name with no vendor link. On Exist, SuggestedUserName
    ''' becomes sCustomerID plus "_01", e.g. "M100|2" gives "M100|2_01", and ErrorMessage explains
    ''' the conflict.
    ''' </summary>
    Public Function DoesSSOUserNameExists(ByVal sUserName As String, ByVal sCustomerID As String, ByRef ErrorMessage As String, Optional ByRef SuggestedUserName As String = "") As Enumerations.SSOUserNameExistsResponse
        Dim resultSearch
        Dim resultVendorCustomerExist
        ErrorMessage = ""
        Dim result As Enumerations.SSOUserNameExistsResponse = Enumerations.SSOUserNameExistsResponse.NotExist

        resultSearch = _wsLoginSSO.SSOCustomerGetByUsername(_SSOVendorUserName, _SSOVendorPassword, sUserName)
        If resultSearch.UserExists Then
            Dim UserReturnedEmail As String = resultSearch.Email
            resultVendorCustomerExist = _wsLoginSSO.SSOCustomerDoesVendorCustomerExist(_SSOVendorUserName, _SSOVendorPassword, sUserName)
            If resultVendorCustomerExist.VendorCustomerAlreadyExist Then
                ' check whether it is current vendor customer

                Dim VendorCustomerId As String = resultVendorCustomerExist.VendorCustomerId
                ' A plain string comparison, so sCustomerID must have exactly the form the service
                ' returns in VendorCustomerId.
                If VendorCustomerId <> sCustomerID Then
                    'different customer id is using this user name
                    result = Enumerations.SSOUserNameExistsResponse.Exist
                    SuggestedUserName = sCustomerID & "_01"
                    ErrorMessage = sUserName & " is associated with Customer ID: " & VendorCustomerId & "." & vbCrLf & " Please enter a different User Name."
                Else
                    result = Enumerations.SSOUserNameExistsResponse.None
                End If

            Else
                result = Enumerations.SSOUserNameExistsResponse.Exist
                SuggestedUserName = sCustomerID & "_01"
                ErrorMessage = sUserName & " is associated with other vendor Customer." & vbCrLf & " Please enter a different User Name."
            End If

        End If


        Return result

    End Function

    Public Function DoesUserExist(ByVal UserName As String) As Boolean
        Dim resultSearch

        resultSearch = _wsLoginSSO.SSOCustomerGetByUsername(_SSOVendorUserName, _SSOVendorPassword, UserName)

        Return resultSearch.UserExists

    End Function

    ''' <summary>
    ''' Returns the service's Boolean; the identifier argument is Nothing unless the five-argument
    ''' constructor was used.
    ''' </summary>
    Public Function SSOResetPAssword(ByVal EmailAddress As String) As Boolean
        Dim bReturn As Boolean

        bReturn = _wsLoginSSO.SSOSendPasswordReset(_SSOVendorUserName, _SSOVendorPassword, EmailAddress, _SSOVendorIdentifier, "")

        SSOResetPAssword = bReturn

    End Function

    Public Function SSOResetPAsswordByUserName(ByVal EmailAddress As String, ByVal UserName As String) As Boolean
        Dim bReturn As Boolean

        bReturn = _wsLoginSSO.SSOSendPasswordResetByUserName(_SSOVendorUserName, _SSOVendorPassword, UserName, EmailAddress, _SSOVendorIdentifier, "")

        SSOResetPAsswordByUserName = bReturn

    End Function

    ''' <summary>
    ''' CBool accepts "True"/"False" text or numeric strings such as "0" and "1"; other text raises
    ''' InvalidCastException before any service call.
    ''' </summary>
    Public Function SSOEnableDisableAccount(ByVal UserName As String, ByVal DisableFlagValue As String) As Boolean
        Dim result

        result = _wsLoginSSO.SSOEnableDisableCustomerAccount(_SSOVendorUserName, _SSOVendorPassword, UserName, CBool(DisableFlagValue))

        Return result.Result

    End Function

    ''' <summary>
    ''' Uses the same echo check as UpdateVendorCustomerIdIntoSSO, but keyed by customer token and
    ''' with no exception handling.
    ''' </summary>
    Public Function VendorSSOCustomerIdentifierSet(ByVal CustomerToken As String, ByVal CustomerIdentifier As String) As Boolean
        Dim result

        result = _wsLoginSSO.VendorSSOCustomerIdentifierSet(_SSOVendorUserName, _SSOVendorPassword, CustomerToken, CustomerIdentifier)

        Return result.CustomerIdentifier IsNot Nothing AndAlso result.CustomerIdentifier = CustomerIdentifier
    End Function

    ''' <summary>
    ''' Takes the last two pipe-separated parts, so "A|B|7" gives "B" and "7"; with no pipe, both
    ''' ByRef arguments keep their incoming values.
    ''' </summary>
    Private Sub ParseCustomerId(ByVal customerId As String, ByRef MasterCustomerId As String, ByRef SubCustomerId As String)
        Dim strs() As String

        strs = customerId.Split("|"c)

        If strs.Length > 1 Then
            MasterCustomerId = strs(strs.GetUpperBound(0) - 1)
            SubCustomerId = strs(strs.GetUpperBound(0))
        End If

    End Sub

    ''' <summary>
    ''' Builds the same composite id the other methods form inline, e.g. "M100" and "2" give
    ''' "M100|2".
    ''' </summary>
    Public Function CreateMilerelVendorCustomerId(ByVal MasterCustomerId As String, ByVal SubCustomerId As String) As String
        CreateMilerelVendorCustomerId = MasterCustomerId & "|" & SubCustomerId
    End Function

End Class
