' Contract for a web user's bill-me setting for one organization unit and customer, made up of
' AllowBillmeFlag and an override code. IWebUserBillmes.Fill loads these records by
' OrganizationId, OrganizationUnitId, MasterCustomerId and SubCustomerId.
Imports CALNENIX.API.Core
Imports System

Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebUserBillme
    Inherits IBusinessObject

    Property UserId() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property AllowBillmeFlag() As Boolean
    Property BillmeOverrideCode() As ICode
    Property BillmeOverrideCodeString() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

    ''' <summary>
    ''' UpdateAllowBillmeFlag is the only method on this contract, and it takes no arguments and
    ''' returns nothing.
    ''' </summary>
    Sub UpdateAllowBillmeFlag()
End Interface
End Namespace
