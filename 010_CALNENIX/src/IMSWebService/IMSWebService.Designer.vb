Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel

Namespace IMSWebService

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub IMSCustomerRoleGetCompletedEventHandler(ByVal sender As Object, ByVal e As IMSCustomerRoleGetCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub IMSCustomerRoleGetByCalnenixCustomerIdCompletedEventHandler(ByVal sender As Object, ByVal e As IMSCustomerRoleGetByCalnenixCustomerIdCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub IMSRoleCustomersGetCompletedEventHandler(ByVal sender As Object, ByVal e As IMSRoleCustomersGetCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub IMSVendorRolesGetCompletedEventHandler(ByVal sender As Object, ByVal e As IMSVendorRolesGetCompletedEventArgs)

End Namespace
