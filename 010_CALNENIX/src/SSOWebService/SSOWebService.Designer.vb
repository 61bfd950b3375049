Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel

Namespace SSOWebService

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub AuthorizeAccessCompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeAccessCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub CALNENIXCustomerIdentifierGetCompletedEventHandler(ByVal sender As Object, ByVal e As CALNENIXCustomerIdentifierGetCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub CALNENIXCustomerIdentifierSetCompletedEventHandler(ByVal sender As Object, ByVal e As CALNENIXCustomerIdentifierSetCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub CustomerAuthenticateAndGetCustomerInfoCompletedEventHandler(ByVal sender As Object, ByVal e As CustomerAuthenticateAndGetCustomerInfoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub CustomerAuthenticateAndGetIdCompletedEventHandler(ByVal sender As Object, ByVal e As CustomerAuthenticateAndGetIdCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub CustomerAuthenticateAndGetVendorCustomerIdCompletedEventHandler(ByVal sender As Object, ByVal e As CustomerAuthenticateAndGetVendorCustomerIdCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub CustomerTokenDecryptCompletedEventHandler(ByVal sender As Object, ByVal e As CustomerTokenDecryptCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerAuthenticateCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerAuthenticateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerDoesVendorCustomerExistCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerDoesVendorCustomerExistCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerGetCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerGetCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerGetByCustomerTokenCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerGetByCustomerTokenCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerGetByEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerGetByEmailCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerGetByUsernameCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerGetByUsernameCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerLogoutCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerLogoutCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerPasswordIsStrongCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerPasswordIsStrongCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerRegisterCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerRegisterCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerRegisterLoginCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerRegisterLoginCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerRegisterWithRandomPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerRegisterWithRandomPasswordCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerTokenIsValidCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerTokenIsValidCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerUpdateEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerUpdateEmailCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerUpdateEmailByCalnenixIDCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerUpdateEmailByCalnenixIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerUpdateEmailByUserNameCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerUpdateEmailByUserNameCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerUpdatePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerUpdatePasswordCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerUpdatePasswordByCalnenixIDCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerUpdatePasswordByCalnenixIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerUpdatePasswordByUserNameCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerUpdatePasswordByUserNameCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerUpdateUserNameCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerUpdateUserNameCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOCustomerUpdateUserNameByCalnenixIDCompletedEventHandler(ByVal sender As Object, ByVal e As SSOCustomerUpdateUserNameByCalnenixIDCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSODeleteAnonymizedCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As SSODeleteAnonymizedCustomerCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSODeleteDuplicateCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As SSODeleteDuplicateCustomerCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOEnableDisableCustomerAccountCompletedEventHandler(ByVal sender As Object, ByVal e As SSOEnableDisableCustomerAccountCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOSendPasswordResetCompletedEventHandler(ByVal sender As Object, ByVal e As SSOSendPasswordResetCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub SSOSendPasswordResetByUserNameCompletedEventHandler(ByVal sender As Object, ByVal e As SSOSendPasswordResetByUserNameCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub VendorSSOCustomerIdentifierGetCompletedEventHandler(ByVal sender As Object, ByVal e As VendorSSOCustomerIdentifierGetCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub VendorSSOCustomerIdentifierSetCompletedEventHandler(ByVal sender As Object, ByVal e As VendorSSOCustomerIdentifierSetCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0")>  _
    Public Delegate Sub VendorTokenEncryptCompletedEventHandler(ByVal sender As Object, ByVal e As VendorTokenEncryptCompletedEventArgs)

End Namespace
