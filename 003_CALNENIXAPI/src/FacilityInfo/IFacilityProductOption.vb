' Declares facility product options and their collection. Fill takes ProductId, RequirementCode
' and RequirementSubcode, passing the code and subcode as Strings, while the item exposes each of
' them both as ICode and as String.
Imports CALNENIX.API.Core

Namespace FacilityInfo

    Public Interface IFacilityProductOptions
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFacilityProductOption
        Function CreateNew() As IFacilityProductOption
        Overloads Function AddNew() As IFacilityProductOption
        Overloads Function Add(ByVal Item As IFacilityProductOption) As Integer
        Overloads Sub Remove(ByVal Item As IFacilityProductOption)

        Overloads Sub Fill(ByVal ProductId As Long, _
                           ByVal RequirementCode As String, _
                           ByVal RequirementSubcode As String)
    End Interface

    Public Interface IFacilityProductOption
        Inherits IBusinessObject

        Property ProductId() As Long
        Property RequirementCode() As ICode
        Property RequirementCodeString() As String
        Property RequirementSubcode() As ICode
        Property RequirementSubcodeString() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' DefaultIntoOrdersFlag and Comments are the only settable members besides the product key
        ''' and the requirement fields.
        ''' </summary>
        Property DefaultIntoOrdersFlag() As Boolean
        Property Comments() As String

    End Interface

End Namespace
