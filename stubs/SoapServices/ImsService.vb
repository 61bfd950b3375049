' Every call first checks the vendor against the shared SSO vendors, and a failure comes back as
' an Errors element rather than a fault. A customer's granted roles that are missing from Roles
' are left out of the reply.
Imports System.Xml.Linq

' Stand-in for the IMS SOAP web service (namespace http://TIMSSSSO/imswebservice/): the vendor's
' roles (--role) and the roles granted to customers keyed "MCID|SCID" (--grant). It shares the SSO
' stand-in's vendors; a role is active while at least one customer holds it.
Public Class ImsService

    Public Shared ReadOnly Ns As XNamespace = "http://TIMSSSSO/imswebservice/"

    Public ReadOnly Roles As New Dictionary(Of String, String)
    Private ReadOnly _Grants As New Dictionary(Of String, List(Of String))
    Private ReadOnly _Sso As SsoService

    Public Sub New(ByVal sso As SsoService)
        _Sso = sso
    End Sub

    Public Sub Grant(ByVal customerId As String, ByVal roleId As String)
        If Not _Grants.ContainsKey(customerId) Then _Grants(customerId) = New List(Of String)
        _Grants(customerId).Add(roleId)
    End Sub

    Public Function Invoke(ByVal op As String, ByVal a As SoapArgs) As Object
        Dim errs As New List(Of String)
        If Not _Sso.IsVendor(a("vendorUsername"), a("vendorPassword")) Then
            errs.Add("Vendor " & a("vendorUsername") & " is not authorized.")
        End If
        Select Case op
            Case "IMSVendorRolesGet"
                If errs.Count > 0 Then Return SoapServer.Errors(Ns, errs)
                Return New XElement(Ns + "VendorRoles", Roles.Select(Function(r) New XElement(Ns + "VendorRole",
                    New XElement(Ns + "RoleId", r.Key), New XElement(Ns + "RoleDescription", r.Value),
                    New XElement(Ns + "IsActive", _Grants.Values.Any(Function(g) g.Contains(r.Key))))))
            Case "IMSCustomerRoleGetByCalnenixCustomerId"
                Dim granted As List(Of String) = Nothing
                If errs.Count = 0 AndAlso Not _Grants.TryGetValue(a("CalnenixCustomerId"), granted) Then errs.Add("Customer " & a("CalnenixCustomerId") & " has no roles.")
                If errs.Count > 0 Then Return SoapServer.Errors(Ns, errs)
                Return New XElement(Ns + "CustomerRoles", granted.Where(Function(r) Roles.ContainsKey(r)).Select(Function(r) New XElement(Ns + "Role", New XElement(Ns + "Value", r))))
        End Select
        Throw New NotSupportedException("The IMS stand-in does not answer " & op & ".")
    End Function

End Class
