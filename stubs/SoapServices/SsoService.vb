' Invoke answers each SSO operation by name from this instance's Vendors table and Customers list,
' so a customer registered in one call is found by later calls on the same object. Problems are
' gathered as text in errs and passed to SoapServer.Errors. Most operations return an array of
' XElements in the service namespace, with Nothing where an element is left out. Logout returns
' only the errors element, the password reset operations return a Boolean, and an unknown name
' throws NotSupportedException. A vendor that fails IsVendor leaves the data unchanged and,
' outside the reset operations, gets its error in the reply. User names and email addresses match
' without regard to case and never match when empty, while identifiers and tokens must match
' exactly.
Imports System.Xml.Linq

' Stand-in for the SSO SOAP web service (namespace http://TIMSSSSO/webservice): an in-memory table
' of customer logins kept from the calls it is sent. Every request starts with the vendor's user
' name and password, which must match a vendor given with --vendor.
Public Class SsoService

    Public Shared ReadOnly Ns As XNamespace = "http://TIMSSSSO/webservice"

    Public Class Customer
        Public UserName As String
        Public Email As String
        Public Password As String
        Public Disabled As Boolean
        Public CustomerIdentifier As String
        Public Token As String
    End Class

    Public ReadOnly Vendors As New Dictionary(Of String, String)
    Public ReadOnly Customers As New List(Of Customer)

    Public Function IsVendor(ByVal userName As String, ByVal password As String) As Boolean
        Return userName IsNot Nothing AndAlso Vendors.ContainsKey(userName) AndAlso Vendors(userName) = password
    End Function

    Private Shared Function Same(ByVal a As String, ByVal b As String) As Boolean
        Return Not String.IsNullOrEmpty(a) AndAlso String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function ByUserName(ByVal userName As String) As Customer
        Return Customers.FirstOrDefault(Function(c) Same(c.UserName, userName))
    End Function

    Public Function ByEmail(ByVal email As String) As Customer
        Return Customers.FirstOrDefault(Function(c) Same(c.Email, email))
    End Function

    Public Function ByIdentifier(ByVal identifier As String) As Customer
        Return Customers.FirstOrDefault(Function(c) c.CustomerIdentifier IsNot Nothing AndAlso c.CustomerIdentifier = identifier)
    End Function

    Private Function ByToken(ByVal token As String) As Customer
        Return Customers.FirstOrDefault(Function(c) c.Token IsNot Nothing AndAlso c.Token = token)
    End Function

    Private Shared Function NewSecret() As String
        Return Guid.NewGuid().ToString("N")
    End Function

    Public Function Invoke(ByVal op As String, ByVal a As SoapArgs) As Object
        Dim errs As New List(Of String)
        Dim vendorOk As Boolean = IsVendor(a("vendorUsername"), a("vendorPassword"))
        If Not vendorOk Then errs.Add("Vendor " & a("vendorUsername") & " is not authorized.")
        Dim c As Customer = Nothing
        Select Case op
            Case "SSOCustomerRegisterLogin", "SSOCustomerRegisterWithRandomPassword"
                Dim password As String = If(op = "SSOCustomerRegisterLogin", a("newPassword"), NewSecret())
                If vendorOk Then
                    If String.IsNullOrEmpty(a("userName")) Then errs.Add("A user name is required.")
                    If String.IsNullOrEmpty(password) Then errs.Add("A password is required.")
                    If ByUserName(a("userName")) IsNot Nothing Then errs.Add("User name " & a("userName") & " is already registered.")
                    If ByEmail(a("emailAddress")) IsNot Nothing Then errs.Add("Email address " & a("emailAddress") & " is already registered.")
                End If
                If errs.Count = 0 Then
                    c = New Customer With {.UserName = a("userName"), .Email = a("emailAddress"), .Password = password}
                    If Boolean.Parse(a("SSOCustomerTokenNeeded")) Then c.Token = NewSecret()
                    Customers.Add(c)
                End If
                Return {SoapServer.Errors(Ns, errs), New XElement(Ns + "Result", errs.Count = 0), If(c Is Nothing, Nothing, New XElement(Ns + "NewCustomerToken", c.Token))}

            Case "CALNENIXCustomerIdentifierSet", "VendorSSOCustomerIdentifierSet"
                Dim identifier As String = If(op = "CALNENIXCustomerIdentifierSet", a("CALNENIXCustomerIdentifier"), a("VendorsSSOCustomerIdentifier"))
                If vendorOk Then
                    c = If(op = "CALNENIXCustomerIdentifierSet", ByUserName(a("userName")), ByToken(a("customerToken")))
                    Dim holder As Customer = ByIdentifier(identifier)
                    If c Is Nothing Then
                        errs.Add("No SSO customer found.")
                    ElseIf holder IsNot Nothing AndAlso holder IsNot c Then
                        errs.Add("Customer identifier " & identifier & " is linked to user " & holder.UserName & ".")
                    Else
                        c.CustomerIdentifier = identifier
                    End If
                End If
                Return {SoapServer.Errors(Ns, errs), If(errs.Count = 0, New XElement(Ns + "CustomerIdentifier", identifier), Nothing)}

            Case "SSOCustomerGet", "SSOCustomerGetByEmail", "SSOCustomerGetByUsername", "SSOCustomerGetByCustomerToken"
                If vendorOk Then
                    Select Case op
                        Case "SSOCustomerGet" : c = ByIdentifier(a("CALNENIXCustomerId"))
                        Case "SSOCustomerGetByEmail" : c = ByEmail(a("EmailAddress"))
                        Case "SSOCustomerGetByUsername" : c = ByUserName(a("UserName"))
                        Case Else : c = ByToken(a("customerToken"))
                    End Select
                End If
                If c Is Nothing Then Return {New XElement(Ns + "UserExists", False), SoapServer.Errors(Ns, errs)}
                Return {New XElement(Ns + "UserExists", True), New XElement(Ns + "UserName", c.UserName), New XElement(Ns + "Email", c.Email), New XElement(Ns + "DisableAccountFlag", c.Disabled)}

            Case "SSOCustomerAuthenticate"
                If vendorOk Then
                    c = ByUserName(a("userName"))
                    If c Is Nothing OrElse c.Password <> a("password") Then
                        errs.Add("User name " & a("userName") & " or its password is not correct.")
                    ElseIf c.Disabled Then
                        errs.Add("The account of user " & a("userName") & " is disabled.")
                    End If
                End If
                Return {SoapServer.Errors(Ns, errs), New XElement(Ns + "Result", errs.Count = 0)}

            Case "SSOCustomerTokenIsValid"
                If vendorOk Then c = ByToken(a("customerToken"))
                Return {SoapServer.Errors(Ns, errs), New XElement(Ns + "Valid", c IsNot Nothing)}

            Case "SSOCustomerLogout"
                If vendorOk Then
                    c = ByToken(a("customerToken"))
                    If c Is Nothing Then errs.Add("The customer token is not valid.") Else c.Token = Nothing
                End If
                Return SoapServer.Errors(Ns, errs)

            Case "SSOCustomerDoesVendorCustomerExist"
                If vendorOk Then c = ByUserName(a("username"))
                If c Is Nothing OrElse c.CustomerIdentifier Is Nothing Then Return {New XElement(Ns + "VendorCustomerAlreadyExist", False), SoapServer.Errors(Ns, errs)}
                Return {New XElement(Ns + "VendorCustomerAlreadyExist", True), New XElement(Ns + "Username", c.UserName), New XElement(Ns + "Email", c.Email), New XElement(Ns + "VendorCustomerId", c.CustomerIdentifier)}

            Case "SSOCustomerUpdatePassword", "SSOCustomerUpdatePasswordByCalnenixID", "SSOCustomerUpdateEmail", "SSOCustomerUpdateEmailByCalnenixID",
                 "SSOCustomerUpdateUserName", "SSOCustomerUpdateUserNameByCalnenixID", "SSOEnableDisableCustomerAccount"
                If vendorOk Then
                    Select Case op
                        Case "SSOCustomerUpdatePassword", "SSOCustomerUpdateUserName" : c = ByEmail(a("CustomerEmailAddress"))
                        Case "SSOCustomerUpdateEmail" : c = ByEmail(a("oldEmailAddress"))
                        Case "SSOEnableDisableCustomerAccount" : c = ByUserName(a("UserName"))
                        Case "SSOCustomerUpdateEmailByCalnenixID"
                            c = ByIdentifier(a("CalnenixCustomerId"))
                            If c IsNot Nothing AndAlso Not Same(c.Email, a("oldEmailAddress")) Then errs.Add("Email address " & a("oldEmailAddress") & " does not belong to customer " & a("CalnenixCustomerId") & ".")
                        Case Else : c = ByIdentifier(a("CalnenixCustomerId"))
                    End Select
                    If c Is Nothing Then errs.Add("No SSO customer found.")
                End If
                If errs.Count = 0 Then
                    Select Case op
                        Case "SSOCustomerUpdatePassword", "SSOCustomerUpdatePasswordByCalnenixID"
                            If String.IsNullOrEmpty(a("newPassword")) Then errs.Add("A password is required.") Else c.Password = a("newPassword")
                        Case "SSOCustomerUpdateEmail", "SSOCustomerUpdateEmailByCalnenixID"
                            Dim other As Customer = ByEmail(a("newEmailAddress"))
                            If other IsNot Nothing AndAlso other IsNot c Then errs.Add("Email address " & a("newEmailAddress") & " is already registered.") Else c.Email = a("newEmailAddress")
                        Case "SSOCustomerUpdateUserName", "SSOCustomerUpdateUserNameByCalnenixID"
                            Dim other As Customer = ByUserName(a("newUserName"))
                            If String.IsNullOrEmpty(a("newUserName")) OrElse (other IsNot Nothing AndAlso other IsNot c) Then errs.Add("User name " & a("newUserName") & " is not available.") Else c.UserName = a("newUserName")
                        Case Else
                            c.Disabled = Boolean.Parse(a("DisableFlagValue"))
                    End Select
                End If
                Return {SoapServer.Errors(Ns, errs), New XElement(Ns + "Result", errs.Count = 0)}

            Case "SSODeleteAnonymizedCustomer"
                If vendorOk Then
                    c = ByIdentifier(a("masterCustomerID") & "|" & a("subCustomerId"))
                    If c Is Nothing Then errs.Add("No SSO customer found.") Else Customers.Remove(c)
                End If
                Return {SoapServer.Errors(Ns, errs), New XElement(Ns + "Result", errs.Count = 0)}

            Case "SSODeleteDuplicateCustomer"
                ' The XML names each duplicate account by its customer identifier ("MasterId|SubId") as
                ' the text of an element, e.g. <DuplicateCustomers><CustomerIdentifier>000123|0</CustomerIdentifier></DuplicateCustomers>.
                If vendorOk Then
                    Dim named As List(Of String) = XDocument.Parse(a("DuplicateCustomerXML")).Descendants().Select(Function(e) e.Value).ToList()
                    If Customers.RemoveAll(Function(x) x.CustomerIdentifier IsNot Nothing AndAlso named.Contains(x.CustomerIdentifier)) = 0 Then errs.Add("No SSO customer found.")
                End If
                Return {SoapServer.Errors(Ns, errs), New XElement(Ns + "Result", errs.Count = 0)}

            Case "SSOSendPasswordReset", "SSOSendPasswordResetByUserName"
                ' A reset can only be sent to an enabled account whose address is on record; with
                ' no mail server, the stand-in answers whether it would have sent one.
                If Not vendorOk Then Return False
                c = If(op = "SSOSendPasswordReset", ByEmail(a("emailAddress")), ByUserName(a("UserName")))
                Return c IsNot Nothing AndAlso Not c.Disabled AndAlso Same(c.Email, a("emailAddress"))
        End Select
        Throw New NotSupportedException("The SSO stand-in does not answer " & op & ".")
    End Function

End Class
