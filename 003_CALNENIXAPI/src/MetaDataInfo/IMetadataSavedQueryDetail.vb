' Declares the saved filter and ordering for one view column within a saved query: operator,
' filter data as a String, display order and query order.
Namespace MetaDataInfo

Partial Public Interface IMetadataSavedQueryDetail
    Inherits CALNENIX.API.Core.IBusinessObject

    Property QueryName() As String
    Property ViewName() As String
    Property ColumnName() As String
    Property DisplayOrder() As Integer
    Property OperatorCode() As CALNENIX.API.Core.ICode
    Property OperatorCodeString() As String
    Property FilterData() As String
    Property QueryOrder() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long


End Interface

End Namespace
