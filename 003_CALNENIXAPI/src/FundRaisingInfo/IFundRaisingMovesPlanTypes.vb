' Defines the typed collection of plan types, with indexed access, creation, add and remove. Fill
' takes organization, unit and plan type strings, the same three values each
' IFundRaisingMovesPlanType item exposes.
Namespace FundRaisingInfo

    Public Interface IFundRaisingMovesPlanTypes
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingMovesPlanType

        Function CreateNew() As IFundRaisingMovesPlanType
        Function AddNew() As IFundRaisingMovesPlanType
        Function Add(ByVal Item As IFundRaisingMovesPlanType) As Integer
        Sub Remove(ByVal Item As IFundRaisingMovesPlanType)
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MovesPlanType As String)
    End Interface

End Namespace
