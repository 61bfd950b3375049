' Declares the metadata of one query view: caption, description, availability and public flags,
' error and warning levels, read-only audit values, and its columns, saved queries and security
' rows.
Namespace MetaDataInfo

Partial Public Interface IMetadataQueryView
    Inherits CALNENIX.API.Core.IBusinessObject

    Property ViewName() As String
    Property ViewCaption() As String
    Property SystemFlag() As Boolean
    Property Description() As String
    ''' <summary>
    ''' Query and search each get their own error level and warning level, four Integer values in
    ''' all.
    ''' </summary>
    Property QueryErrorLevel() As Integer
    Property QueryWarningLevel() As Integer
    Property SearchErrorLevel() As Integer
    Property SearchWarningLevel() As Integer
    Property AvailableForQueryFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ' Gets the columns in the view.
    ReadOnly Property Columns() As IMetadataQueryViewColumns
    ' Retrieves the reports for the view.
    ReadOnly Property SavedQuerys() As IMetadataSavedQuerys
    Property PublicFlag() As Boolean
    ReadOnly Property Securities() As IMetaDataQueryViewSecurities


End Interface

End Namespace
