Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel

Namespace PADSSAuditLoggingWebService

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub LogEnterpriseEventCompletedEventHandler(ByVal sender As Object, ByVal e As LogEnterpriseEventCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub LogWebEventCompletedEventHandler(ByVal sender As Object, ByVal e As LogWebEventCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub PingCompletedEventHandler(ByVal sender As Object, ByVal e As PingCompletedEventArgs)

End Namespace
