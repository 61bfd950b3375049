' Defines the typed collection of plan-type gift-type links. Its Fill takes the same four key
' values that an item carries: organization, unit, plan type and product type code, the last
' passed as a plain string.
Namespace FundRaisingInfo

    Public Interface IFundRaisingMovesPlanTypeGiftTypes
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingMovesPlanTypeGiftType
        Function CreateNew() As IFundRaisingMovesPlanTypeGiftType
        Function AddNew() As IFundRaisingMovesPlanTypeGiftType
        Function Add(ByVal Item As IFundRaisingMovesPlanTypeGiftType) As Integer
        Sub Remove(ByVal Item As IFundRaisingMovesPlanTypeGiftType)
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MovesPlanType As String, ByVal ProductTypeCode As String)

    End Interface

End Namespace
