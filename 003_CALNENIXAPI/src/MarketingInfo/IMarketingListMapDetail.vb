' Declares one field-mapping row for a list source. It places a value in the input by field order,
' by fixed start and end positions, and by a fixed value. It links that value to a target column,
' a map function and an API property name, each held as an ICode with a String counterpart. The
' typed collection is filled by list source, category and target column.
Imports CALNENIX.API.Core
Namespace MarketingInfo
Public Interface IMarketingListMapDetail
    Inherits CALNENIX.API.Core.IBusinessObject

    Property ListSourceCode() As ICode
    Property ListSourceCodeString() As String
    Property SourceFieldOrder() As Integer
    Property FixedStartPosition() As Integer
    Property FixedEndPosition() As Integer
    Property FixedValue() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    Property ListCategory() As String
    Property TargetColumn() As ICode
    Property TargetColumnString() As String
    Property MarketingMapFunctionId() As ICode
    Property MarketingMapFunctionIdString() As String
    Property TargetAPIPropertyName() As ICode
    Property TargetAPIPropertyNameString() As String
    ''' <summary>
    ''' APIPropertyDatatype is settable while Datatype is get-only, so only the former can be
    ''' assigned through this interface.
    ''' </summary>
    Property APIPropertyDatatype() As String
    ReadOnly Property Datatype() As String
End Interface

Public Interface IMarketingListMapDetails
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingListMapDetail
    Function CreateNew() As IMarketingListMapDetail
    Function AddNew() As IMarketingListMapDetail
    Function Add(ByVal Item As IMarketingListMapDetail) As Integer
    Sub Remove(ByVal Item As IMarketingListMapDetail)
    Sub Fill(ByVal ListSourceCode As String, ByVal ListCategory As String, ByVal TargetColumn As String)
End Interface
End Namespace
