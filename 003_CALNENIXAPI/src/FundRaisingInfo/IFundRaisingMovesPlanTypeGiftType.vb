' Declares the link between a plan type, given by organization, unit and type string, and a
' product type code. The code is held both as an ICode and as a string, next to read-only audit
' fields.
Namespace FundRaisingInfo

    Public Interface IFundRaisingMovesPlanTypeGiftType
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MovesPlanType() As String
        Property ProductTypeCode() As CALNENIX.API.Core.ICode
        Property ProductTypeCodeString() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

    End Interface

End Namespace
