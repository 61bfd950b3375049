' Declares one default rate of a rate structure: organization, unit, rate structure, rate code and
' subsystem, each code with a String twin. It also carries a default flag, read-only audit fields
' and a Products list typed IProductRateCodes.
Namespace ProductInfo
''' <summary>
''' Interface for the RateStructureDefaultRate Business Object.
''' </summary>
Public Interface IRateStructureDefaultRate
    Inherits CALNENIX.API.Core.IBusinessObject

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    Property RateStructure() As CALNENIX.API.Core.ICode

    Property RateStructureString() As String

    Property DefaultRateCode() As CALNENIX.API.Core.ICode

    Property DefaultRateCodeString() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    Property DefaultRateStuctureRateFlag() As Boolean

    Property Subsystem() As CALNENIX.API.Core.ICode

    Property SubsystemString() As String

    ''' <summary>
    ''' IsProductExistsForRate and Products are both read-only, so callers cannot set either.
    ''' </summary>
    ReadOnly Property IsProductExistsForRate() As Boolean

    ReadOnly Property Products() As CALNENIX.API.ProductInfo.IProductRateCodes

End Interface
End Namespace
