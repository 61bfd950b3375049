' Typed collection of IAdvMediaAdvertisingPagesView rows.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    Public Interface IAdvMediaAdvertisingPagesViewList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvMediaAdvertisingPagesView

        Function CreateNew() As IAdvMediaAdvertisingPagesView

        Function AddNew() As IAdvMediaAdvertisingPagesView

        Function Add(ByVal Item As IAdvMediaAdvertisingPagesView) As Integer

        Sub Remove(ByVal Item As IAdvMediaAdvertisingPagesView)

        ''' <summary>
        ''' Fill takes the page counts as well as the keys. The media code is passed as a String,
        ''' although the row exposes it as an ICode.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MediaCode As String, ByVal ClassifiedAdPages As Decimal, ByVal DisplayAdPages As Decimal)

    End Interface
End Namespace
