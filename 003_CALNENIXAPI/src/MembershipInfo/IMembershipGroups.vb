Imports CALNENIX.API.Core

Namespace MembershipInfo
  ''' <summary>
  ''' Configuration of one online member directory. Its search, result and detail-section rows are
  ''' read-only child collections, and each row points back through MembershipDirSetupId.
  ''' ConcurrencyId here is a String, not the Int64 used by the group and dues contracts.
  ''' </summary>
  Public Interface IMembershipDirSetup
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' MembershipDirSetupId
    ''' </summary>
    Property MembershipDirSetupId() As Long

    ''' <summary>
    ''' DirectoryTitle
    ''' </summary>
    Property DirectoryTitle() As String

    ''' <summary>
    ''' SearchSpName
    ''' </summary>
    Property SearchSpName() As String

    ''' <summary>
    ''' DetailSpName
    ''' </summary>
    Property DetailSpName() As String

    ''' <summary>
    ''' GhostText
    ''' </summary>
    Property GhostText() As String

    ''' <summary>
    ''' GobuttonText
    ''' </summary>
    Property GobuttonText() As String

    ''' <summary>
    ''' MaxResultsPerSearch
    ''' </summary>
    Property MaxResultsPerSearch() As Integer

    ''' <summary>
    ''' LocationSearchFlag
    ''' </summary>
    Property LocationSearchFlag() As Boolean

    ''' <summary>
    ''' IncludeSearchOptionsFlag
    ''' </summary>
    Property IncludeSearchOptionsFlag() As Boolean

    ''' <summary>
    ''' AutoSearchFlag
    ''' </summary>
    Property AutoSearchFlag() As Boolean

    ''' <summary>
    ''' Added By
    ''' </summary>
    ReadOnly Property AddedBy() As String

    ''' <summary>
    ''' Added On
    ''' </summary>
    ReadOnly Property AddedOn() As Date

    ''' <summary>
    ''' Changed By
    ''' </summary>
    ReadOnly Property ChangedBy() As String

    ''' <summary>
    ''' Changed On
    ''' </summary>
    ReadOnly Property ChangedOn() As Date

    ''' <summary>
    ''' Number used to track changes to the object.
    ''' </summary>
    ReadOnly Property ConcurrencyId() As String

    ''' <summary>
    ''' EncryptQueryStringFlag
    ''' </summary>
    Property EncryptQueryStringFlag() As Boolean

    ''' <summary>
    ''' Search Parameters
    ''' </summary>
    ReadOnly Property SearchParameterList As IMembershipDirSetupSearches

    ''' <summary>
    ''' Result Parameters
    ''' </summary>
    ReadOnly Property ResultParameterList As IMembershipDirSetupResults

    ''' <summary>
    ''' DirectoryCode
    ''' </summary>
    Property DirectoryCode() As String

    ''' <summary>
    ''' DirectoryDescription
    ''' </summary>
    Property DirectoryDescription() As String
    ''' <summary>
    ''' NoResultsMessageText
    ''' </summary>
    Property NoResultsMessageText() As String

    ''' <summary>
    ''' DetailParameterList
    ''' </summary>
    ReadOnly Property DetailSectionParameterList As IMembershipDirSetupDetailSections


    ''' <summary>
    ''' Organization and unit scope the directory; both are plain strings, not ICode values.
    ''' </summary>
    Property OrganizationId() As String

    Property OrganizationUnitId() As String
    ''' <summary>
    ''' PublishToWebFlag can be set directly, apart from the PublishToWeb method declared below.
    ''' </summary>
    Property PublishToWebFlag() As Boolean
    Property LimitAccessFlag() As Boolean
    Property AccessLimitWindow() As Long
    Property AccessLimitCount() As Integer
    Property AccessDeniedErrorMessage() As String

    ''' <summary>
    ''' The Boolean result is the only outcome this contract reports, so check it before depending
    ''' on the default rows.
    ''' </summary>
    Function AddDefaultSearchandResultParameters() As Boolean

    ''' <summary>
    ''' SyncDirectorySetup and PublishToWeb are Subs with no return value, so any failure can only
    ''' surface through an exception or the object's state.
    ''' </summary>
    Sub SyncDirectorySetup()
    Function AddDefaultDetailParameters() As Boolean
    Sub PublishToWeb()
  End Interface

  ''' <summary>
  ''' Fill takes a single MembershipDirSetupId, the directory's own key.
  ''' </summary>
  Public Interface IMembershipDirSetupList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipDirSetup
    Function CreateNew() As IMembershipDirSetup
    Function AddNew() As IMembershipDirSetup
    Function Add(ByVal Item As IMembershipDirSetup) As Integer
    Sub Remove(ByVal Item As IMembershipDirSetup)
    Sub Fill(ByVal MembershipDirSetupId As Long)
  End Interface

  ''' <summary>
  ''' One result column of a directory: a ColumnName, its caption, and whether and under what name
  ''' it goes into the query string.
  ''' </summary>
  Public Interface IMembershipDirSetupResult
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' MembershipDirSetupResultId
    ''' </summary>
    Property MembershipDirSetupResultId() As Long

    ''' <summary>
    ''' MembershipDirSetupId
    ''' </summary>
    Property MembershipDirSetupId() As Long

    ''' <summary>
    ''' ColumnName
    ''' </summary>
    Property ColumnName() As String

    ''' <summary>
    ''' ColumnCaption
    ''' </summary>
    Property ColumnCaption() As String

    ''' <summary>
    ''' IncludeInQueryStringFlag
    ''' </summary>
    Property IncludeInQueryStringFlag() As Boolean

    ''' <summary>
    ''' QueryStringParameterName
    ''' </summary>
    Property QueryStringParameterName() As String

    ''' <summary>
    ''' Added By
    ''' </summary>
    ReadOnly Property AddedBy() As String

    ''' <summary>
    ''' Added On
    ''' </summary>
    ReadOnly Property AddedOn() As Date

    ''' <summary>
    ''' Changed By
    ''' </summary>
    ReadOnly Property ChangedBy() As String

    ''' <summary>
    ''' Changed On
    ''' </summary>
    ReadOnly Property ChangedOn() As Date

    ''' <summary>
    ''' Number used to track changes to the object.
    ''' </summary>
    ReadOnly Property ConcurrencyId() As String
    ''' <summary>
    ''' DisplayInResultsFlag and SortOrder are settable per row, so a column can stay configured
    ''' while hidden from results.
    ''' </summary>
    Property DisplayInResultsFlag() As Boolean
    Property SortOrder() As Integer
    ''' <summary>
    ''' DetailSpName and ParameterList are read-only here, unlike the settable DetailSpName on
    ''' IMembershipDirSetup.
    ''' </summary>
    ReadOnly Property DetailSpName() As String
    ReadOnly Property ParameterList() As ICodeList
  End Interface

  Public Interface IMembershipDirSetupResults
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipDirSetupResult
    Function CreateNew() As IMembershipDirSetupResult
    Function AddNew() As IMembershipDirSetupResult
    Function Add(ByVal Item As IMembershipDirSetupResult) As Integer
    Sub Remove(ByVal Item As IMembershipDirSetupResult)
    ''' <summary>
    ''' Fill keys on the result row's own id. To reach every result of one directory, go through the
    ''' parent's ResultParameterList.
    ''' </summary>
    Sub Fill(ByVal MembershipDirSetupResultId As Long)
  End Interface

  ''' <summary>
  ''' One search field of a directory, with its caption, data source and optional prefilter.
  ''' </summary>
  Public Interface IMembershipDirSetupSearch
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' MembershipDirSetupSearchId
    ''' </summary>
    Property MembershipDirSetupSearchId() As Long

    ''' <summary>
    ''' MembershipDirSetupId
    ''' </summary>
    Property MembershipDirSetupId() As Long

    ''' <summary>
    ''' ParameterName
    ''' </summary>
    Property ParameterName() As String

    ''' <summary>
    ''' CaptionText
    ''' </summary>
    Property CaptionText() As String

    ''' <summary>
    ''' AdvancedFilterFlag
    ''' </summary>
    Property AdvancedFilterFlag() As Boolean

    ''' <summary>
    ''' AllowMultipleSelections
    ''' </summary>
    Property AllowMultipleSelections() As Boolean

    ''' <summary>
    ''' DataSource
    ''' </summary>
    Property DataSource() As ICode

    ''' <summary>
    ''' Plain-text form of DataSource, kept beside the free-text DataSourceText.
    ''' </summary>
    Property DataSourceString() As String

    ''' <summary>
    ''' DataSourceText
    ''' </summary>
    Property DataSourceText() As String

    ''' <summary>
    ''' PrefilterFlag
    ''' </summary>
    Property PrefilterFlag() As Boolean

    ''' <summary>
    ''' PrefilterValue
    ''' </summary>
    Property PrefilterValue() As String

    ''' <summary>
    ''' PrefilterQueryString
    ''' </summary>
    Property PrefilterQueryString() As String

    ''' <summary>
    ''' Added By
    ''' </summary>
    ReadOnly Property AddedBy() As String

    ''' <summary>
    ''' Added On
    ''' </summary>
    ReadOnly Property AddedOn() As Date

    ''' <summary>
    ''' Changed By
    ''' </summary>
    ReadOnly Property ChangedBy() As String

    ''' <summary>
    ''' Changed On
    ''' </summary>
    ReadOnly Property ChangedOn() As Date

    ''' <summary>
    ''' Number used to track changes to the object.
    ''' </summary>
    ReadOnly Property ConcurrencyId() As String
    Property SortOrder() As Integer
    ''' <summary>
    ''' DisplayByDefault is an Integer, not a Boolean like the other flags here, so it is not
    ''' limited to two values.
    ''' </summary>
    Property DisplayByDefault() As Integer
  End Interface

  Public Interface IMembershipDirSetupSearches
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipDirSetupSearch
    Function CreateNew() As IMembershipDirSetupSearch
    Function AddNew() As IMembershipDirSetupSearch
    Function Add(ByVal Item As IMembershipDirSetupSearch) As Integer
    Sub Remove(ByVal Item As IMembershipDirSetupSearch)
    ''' <summary>
    ''' Fill keys on the search row's own id, not on MembershipDirSetupId. Use the parent's
    ''' SearchParameterList for all rows of one directory.
    ''' </summary>
    Sub Fill(ByVal MembershipDirSetupSearchId As Long)
  End Interface

  ''' <summary>
  ''' One section of the member detail page; its column rows come through
  ''' SectionDetailParameterList.
  ''' </summary>
  Public Interface IMembershipDirSetupDetailSection
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' MembershipDirSetupDetailSectionId
    ''' </summary>
    Property MembershipDirSetupDetailSectionId() As Long

    ''' <summary>
    ''' MembershipDirSetupId
    ''' </summary>
    Property MembershipDirSetupId() As Long

    ''' <summary>
    ''' TableIndex
    ''' </summary>
    Property TableIndex() As Integer

    ''' <summary>
    ''' RelationshipType
    ''' </summary>
    Property RelationshipType() As ICode

    ''' <summary>
    ''' Plain-text form of RelationshipType.
    ''' </summary>
    Property RelationshipTypeString() As String

    ''' <summary>
    ''' SectionTitle
    ''' </summary>
    Property SectionTitle() As String

    ''' <summary>
    ''' Added By
    ''' </summary>
    ReadOnly Property AddedBy() As String

    ''' <summary>
    ''' Added On
    ''' </summary>
    ReadOnly Property AddedOn() As Date

    ''' <summary>
    ''' Changed By
    ''' </summary>
    ReadOnly Property ChangedBy() As String

    ''' <summary>
    ''' Changed On
    ''' </summary>
    ReadOnly Property ChangedOn() As Date

    ''' <summary>
    ''' Number used to track changes to the object.
    ''' </summary>
    ReadOnly Property ConcurrencyId() As String
    Property SortOrder() As Integer

    ''' <summary>
    ''' SectionDetailParameterList
    ''' </summary>
    ReadOnly Property SectionDetailParameterList As IMembershipDirSetupDetailSectionDetails

    Property TableName() As String

  End Interface

  ''' <summary>
  ''' One column inside a detail section. It carries both MembershipDirSetupId and
  ''' MembershipDirSetupDetailSectionId, so both must agree with the directory and the section that
  ''' own it.
  ''' </summary>
  Public Interface IMembershipDirSetupDetailSectionDetail
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' MembershipDirSetupDetailSectionDetailId
    ''' </summary>
    Property MembershipDirSetupDetailSectionDetailId() As Long

    ''' <summary>
    ''' MembershipDirSetupId
    ''' </summary>
    Property MembershipDirSetupId() As Long
    Property MembershipDirSetupDetailSectionId() As Long

    ''' <summary>
    ''' ColumnName
    ''' </summary>
    Property ColumnName() As String

    ''' <summary>
    ''' DisplayFlag
    ''' </summary>
    Property DisplayFlag() As Boolean

    ''' <summary>
    ''' CaptionText
    ''' </summary>
    Property CaptionText() As String

    ''' <summary>
    ''' Added By
    ''' </summary>
    ReadOnly Property AddedBy() As String

    ''' <summary>
    ''' Added On
    ''' </summary>
    ReadOnly Property AddedOn() As Date

    ''' <summary>
    ''' Changed By
    ''' </summary>
    ReadOnly Property ChangedBy() As String

    ''' <summary>
    ''' Changed On
    ''' </summary>
    ReadOnly Property ChangedOn() As Date

    ''' <summary>
    ''' Number used to track changes to the object.
    ''' </summary>
    ReadOnly Property ConcurrencyId() As String
    Property SortOrder() As Integer
    Property AppearsInPageHeaderFlag() As Boolean
  End Interface

  Public Interface IMembershipDirSetupDetailSectionDetails
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipDirSetupDetailSectionDetail
    Function CreateNew() As IMembershipDirSetupDetailSectionDetail
    Function AddNew() As IMembershipDirSetupDetailSectionDetail
    Function Add(ByVal Item As IMembershipDirSetupDetailSectionDetail) As Integer
    Sub Remove(ByVal Item As IMembershipDirSetupDetailSectionDetail)
    ''' <summary>
    ''' Fill keys on the detail row's own id, not on its section or directory.
    ''' </summary>
    Sub Fill(ByVal MembershipDirSetupDetailSectionDetailId As Long)
  End Interface

  Public Interface IMembershipDirSetupDetailSections
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipDirSetupDetailSection
    Function CreateNew() As IMembershipDirSetupDetailSection
    Function AddNew() As IMembershipDirSetupDetailSection
    Function Add(ByVal Item As IMembershipDirSetupDetailSection) As Integer
    Sub Remove(ByVal Item As IMembershipDirSetupDetailSection)
    ''' <summary>
    ''' Fill keys on the section's own id. Use the parent's DetailSectionParameterList for all
    ''' sections of one directory.
    ''' </summary>
    Sub Fill(ByVal MembershipDirSetupDetailSectionId As Long)
  End Interface

End Namespace
